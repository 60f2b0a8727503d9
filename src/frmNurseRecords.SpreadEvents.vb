' Ties the nurse-record grid on this control to the record store and the UI. Rows of sheet 0
' become NursingRecord values through spreadToTypeNs, which nsDelete uses to discontinue, log and
' certify a day's records after permission and signature checks. The spread event handlers stamp
' times, resize rows, set input mode and build context menus on sheet 0, and offer repeat or
' modify on the "과거내역" sheet. Repeated rows are appended either to sheet 0 or to spread0 when that
' sheet is set, and SameDataExists checks the same target first. EditChange sets EditExists and
' mDelete clears it.
Imports cspModCommon.modCommon
Imports cspModComSpread

Partial Public Class frmNurseRecords
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Clears nsR, then fills it from one row of sheet 0 and returns True only for a row with a
    ''' time and at least one of problem or activity text. When it returns False, nsR may already be
    ''' partly filled. Patient fields come from CurrentRecord, while Ymd and nShift are stored
    ''' exactly as passed.
    ''' </summary>
    Private Function spreadToTypeNs(ByVal Row As Integer,
                                    ByRef nsR As modEMRWardRecord.NursingRecord,
                                    ByVal Ymd As String, Optional ByVal Nurse As String = "",
                                    Optional ByVal nShift As String = "") As Boolean
        '간호기록지 스프레드 => 타입
        modEMRWardRecord.NursingRecordClear(nsR)

        With sprNurseRecord.Sheets(0)
            ' The colon is stripped, so "09:30" is stored as "0930". A blank time returns False
            ' before any other column is read.
            nsR.Time = Replace(Trim(.Cells(Row, .Columns("시간").Index).Text), ":", "")
            If Trim(nsR.Time) = "" Then
                Return False
            End If
            nsR.Neyong1 = cspModCommon.modCommon.SqlStr(.Cells(Row, .Columns("간호문제").Index).Value, 0)
            nsR.Neyong2 = cspModCommon.modCommon.SqlStr(.Cells(Row, .Columns("간호활동").Index).Value, 0)

            ' The responsible nurse falls back in order: the 담당 cell, then the Nurse argument,
            ' then the current user's name.
            nsR.Nurse = cspModCommon.modCommon.SqlStr(.Cells(Row, .Columns("담당").Index).Value, 0)
            If Trim(nsR.Nurse) = "" Then nsR.Nurse = Trim(Nurse)
            If Trim(nsR.Nurse) = "" Then nsR.Nurse = Trim(CurrentUser.Name)

            nsR.USERNAME = Trim(.Cells(Row, .Columns("User").Index).Value)
            If Trim(nsR.USERNAME) = "" Then nsR.USERNAME = Trim(CurrentUser.ID)

            ' Importance is normalized to "1" or "0", so any other text such as "Y" or a blank
            ' becomes "0".
            nsR.Etc4 = Trim(.Cells(Row, .Columns("중요").Index).Value)
            If Trim(nsR.Etc4) <> "1" Then nsR.Etc4 = "0"

            ' A non-numeric nsAuto cell, for example on a row never saved, leaves Auto at 0.
            ' ntpsAuto follows the same rule.
            nsR.Auto = 0
            If IsNumeric(.Cells(Row, .Columns("nsAuto").Index).Value) Then nsR.Auto = .Cells(Row, .Columns("nsAuto").Index).Value
            nsR.ntpsAuto = 0
            If IsNumeric(.Cells(Row, .Columns("ntpsAuto").Index).Value) Then
                nsR.ntpsAuto = .Cells(Row, .Columns("ntpsAuto").Index).Value
            End If

            ' The _tmp columns fill the o-prefixed fields alongside the current ones and are
            ' normalized the same way: colons are stripped from time and nurse, and importance
            ' becomes "1" or "0".
            nsR.oNeyong1 = cspModCommon.modCommon.SqlStr(.Cells(Row, .Columns("간호문제_tmp").Index).Value, 0)
            nsR.oNeyong2 = cspModCommon.modCommon.SqlStr(.Cells(Row, .Columns("간호활동_tmp").Index).Value, 0)
            nsR.oTime = Replace(Trim(.Cells(Row, .Columns("시간_tmp").Index).Value), ":", "")
            nsR.oNurse = Replace(Trim(.Cells(Row, .Columns("담당_tmp").Index).Value), ":", "")
            nsR.oImportant = Trim(.Cells(Row, .Columns("중요_tmp").Index).Value)
            If Trim(nsR.oImportant) <> "1" Then nsR.oImportant = "0"
            ' The text check comes after every column is read, so a row that has only a time still
            ' returns False.
            If (Trim(nsR.Neyong1) = "") And (Trim(nsR.Neyong2) = "") Then
                Return False
            End If

        End With

        ' Shift stays empty when no nShift is passed, as in the call from nsDelete.
        nsR.Shift = nShift
        nsR.Saup = CurrentRecord.Saup
        nsR.Chart = CurrentRecord.Chart
        nsR.Ibymd = CurrentRecord.Ibymd
        nsR.Teymd = CurrentRecord.Teymd
        nsR.Yuhyung = CurrentRecord.Yuhyung
        nsR.Jinchal = CurrentRecord.Jinchal
        nsR.bsCode = CurrentRecord.bsCode
        nsR.Jumin = CurrentRecord.Jumin
        nsR.Suname = CurrentRecord.Suname
        nsR.Ymd = Ymd
        Return True
    End Function

    ''' <summary>
    ''' Clears EditExists first, then deletes by OptionIndex. Option 0 uses CurrentRecord.Ymd with
    ''' Auto 0. Option 1 uses the Ymd and Auto of the NursingRecord held in txtInfo1Ymd.Tag. Any
    ''' other index only clears the flag.
    ''' </summary>
    Public Sub mDelete()
        EditExists = False
        '기록 삭제
        Select Case OptionIndex
            Case 0
                nsDayDelete(CurrentRecord.Ymd, 0, True)
            Case 1
                ' When the Tag holds no NursingRecord, control jumps to the label, which deletes
                ' exactly as option 0 does.
                If Not TypeOf txtInfo1Ymd.Tag Is modEMRWardRecord.NursingRecord Then GoTo nsDayDelete_GanhoYmd

                With CType(txtInfo1Ymd.Tag, modEMRWardRecord.NursingRecord)
                    Call nsDayDelete(.Ymd, CInt(.Auto), True)
                End With
        End Select

        ' This return keeps both Select paths from falling through into the labelled fallback
        ' delete.
        Return
nsDayDelete_GanhoYmd:
        Call nsDayDelete(CurrentRecord.Ymd, 0, True)

    End Sub

    ''' <summary>
    ''' Two gates run in order: signing permission for "간호기록지" on the given date, then the
    ''' certificate check. The first one that fails returns False and skips the second.
    ''' </summary>
    Friend Shared Function EMRSignCheck(ByVal Gubun As String, ByVal Ymd As String, ByRef mUsrR As cspVarSetup.clsVarSetup.userRecord, ByVal EMRSIGN As Integer, ByVal EMRSignAuto As String, ByVal EMRSignFile As String) As Boolean
        '결재 확인
        If cspModCommon.clsSign.Permission(
            mUsrR, "간호기록지", Ymd, EMRSignAuto, modEMRWardRecord.EMRDocSignAuto) = False Then Return False
        '인증서 확인
        If cspModCommon.clsCert.Permission(mUsrR) = False Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Discontinues every valid row of sheet 0 for the given date. It exits when no chart is
    ''' loaded, when another user's entries block the delete, or when the sign check fails. It then
    ''' marks each row DC, writes a "D" log, hands the collected Auto values to Ns_Cert_End and
    ''' reloads through mSearch.
    ''' </summary>
    Private Sub nsDelete(ByVal Ymd As String)
        Dim certFaileMsg As String
        Dim ntpsAutoList As List(Of String)
        Dim ntpsList As String
        Dim nsR As modEMRWardRecord.NursingRecord
        Dim WorkNo As Integer
        Dim i As Integer
        Dim Cert_Check As Boolean
        Dim EMRInfoString As String

        If Trim(CurrentRecord.Chart) = "" Then Exit Sub

        '본인 작성이 아닌 경우==>삭제 안됨
        If WSREC.PassYn = True And Trim(CurrentUser.Part) <> "9" And modEMRWardRecord.nsUserSeek(CurrentRecord.Chart, Ymd, CurrentUser.ID) = True Then
            Msg("다른사용자가 입력한 간호기록이 존재합니다.!! 삭제할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        '전자서명 01 기본정보
        If EMRSignCheck("삭제", Ymd, CurrentUser, EMRSIGN, EMRSignAuto, EMRSignFile) = False Then Exit Sub
        ' One nsR instance is reused for every row, which works because spreadToTypeNs clears it
        ' at the start of each call.
        nsR = New modEMRWardRecord.NursingRecord
        ntpsList = ""
        WorkNo = 0
        Cert_Check = False

        'EMR 관련 => EMR_TREATINFO Row
        EMRInfoString = CurrentRecord.Saup & Chr(5) _
        & CurrentRecord.Chart & Chr(5) _
        & CurrentRecord.Ibymd & Chr(5) _
        & CurrentRecord.Ymd & Chr(5) _
        & CurrentRecord.Yuhyung & Chr(5) _
        & CurrentRecord.Jinchal & Chr(5) _
        & CurrentRecord.Suname & Chr(5) _
        & "DC" & Chr(5) _
        & CurrentUser.ID & Chr(5) _
        & ServerTimeSeek()

        ntpsAutoList = New List(Of String)
        ' Rows that spreadToTypeNs rejects are skipped without bumping WorkNo. If only rows 0 and
        ' 2 are valid, they are numbered 1 and 2.
        For i = 0 To sprNurseRecord.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
            If spreadToTypeNs(i, nsR, Ymd) = True Then
                WorkNo += 1
                ' Only certIndex 1, 2 or 3 builds signature entries and sets Cert_Check. For any
                ' other user, ntpsList stays "" and Cert_Check stays False.
                Select Case CurrentUser.certIndex
                    Case 1, 2, 3
                        '간호기록지 전자서명
                        Cert_Check = True
                        ' Each entry has nine Chr(5)-separated fields: WorkNo, time, nurse,
                        ' problem, activity and user, followed by three empty fields.
                        certFaileMsg = WorkNo & Chr(5) _
                            & nsR.Time & Chr(5) _
                            & nsR.Nurse & Chr(5) _
                            & nsR.Neyong1 & Chr(5) _
                            & nsR.Neyong2 & Chr(5) _
                            & nsR.USERNAME & Chr(5) _
                            & Chr(5) _
                            & Chr(5) _
                            & ""

                        ' Entries are joined with Chr(2) & Chr(4), and the first entry gets no
                        ' leading separator.
                        If Trim(ntpsList) = "" Then
                            ntpsList = certFaileMsg
                        Else
                            ntpsList = ntpsList & Chr(2) & Chr(4) & certFaileMsg
                        End If
                End Select

                ' The DC update and the log are both keyed by Auto, so a row whose Auto cell was
                ' not numeric passes 0.
                Ns_DC_Update(CInt(nsR.Auto))       '수정구분 UPDATE

                modEMRWardRecord.nsLogsInsertFromAuto(nsR.Auto, "D", "ns")

                ntpsAutoList.Add(nsR.Auto)
            End If
        Next

        ' Ns_Cert_End runs once after the loop, even when no row was valid.
        Ns_Cert_End(Cert_Check, EMRInfoString, ntpsList, Ymd, ntpsAutoList, "04")


        mSearch()

    End Sub

    ''' <summary>
    ''' Any edit in the grid marks unsaved changes, and mDelete is what clears the flag.
    ''' </summary>
    Private Sub sprNurseRecord_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNurseRecord.EditChange
        EditExists = True
    End Sub

    ''' <summary>
    ''' Header clicks and negative rows are ignored. The grid's context menu is detached first, so
    ''' it appears only when a right-click on a sheet 0 cell reattaches it below.
    ''' </summary>
    Private Sub sprNurseRecord_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNurseRecord.CellClick
        With sprNurseRecord
            If e.ColumnHeader Or e.Row < 0 Then Exit Sub

            mnubNurseMenu.SetContextMenuEx(sprNurseRecord, Nothing)

            Select Case .ActiveSheet.SheetName
                Case "당일내역"
                    With .Sheets(0)
                        ' A click on the cell that is already active re-runs SetTime for that
                        ' cell.
                        If e.Row = .ActiveRowIndex AndAlso e.Column = .ActiveColumnIndex Then SetTime(e.Row, e.Column)

                        If e.Button = MouseButtons.Right Then
                            ' A right-click on a row header moves to column 0 of that row and
                            ' opens the quick time picker, which reports back through
                            ' QuickTimeSetting.
                            If True = e.RowHeader Then
                                .SetActiveCell(e.Row, 0)
                                Dim cCom As New clsComPublic

                                cCom.Get_QuickTime("간호기록시간", AddressOf QuickTimeSetting, New Point)
                            Else
                                ' In column 0, delete and delete-all are enabled. In other columns
                                ' only code-add can be enabled, and only when the active row, not
                                ' necessarily the clicked one, has a time.
                                Select Case e.Column
                                    Case 0
                                        mnuDelete.Enabled = True
                                        mnuAllDelete.Enabled = True
                                        mnuCodeAdd.Enabled = False
                                    Case Else
                                        If Trim(.Cells(.ActiveRowIndex, .Columns("시간").Index).Text) = "" Then
                                            mnuDelete.Enabled = False
                                            mnuAllDelete.Enabled = False
                                            mnuCodeAdd.Enabled = False
                                        Else
                                            mnuDelete.Enabled = False
                                            mnuAllDelete.Enabled = False
                                            mnuCodeAdd.Enabled = True
                                        End If
                                End Select

                                mnubNurseMenu.SetContextMenuEx(sprNurseRecord, mnuNurseMenu)
                            End If

                        End If
                    End With
                ' On the past sheet only right-clicks act. The selection decides whether the
                ' single-row items or the multi-row repeat item is shown.
                Case "과거내역"
                    If e.Button <> MouseButtons.Right Then Exit Sub

                    With sprNurseRecord.Sheets("과거내역")
                        Dim selectedRowList As List(Of Integer) = modComSpread.GetSelectionRowList(sprNurseRecord.Sheets("과거내역"))
                        Dim hasMultipleSelection As Boolean = selectedRowList.Count > 1

                        선택시간삭제.Visible = Not hasMultipleSelection
                        선택일삭제.Visible = Not hasMultipleSelection
                        선택반복.Visible = hasMultipleSelection

                        ' Both branches store the selected rows in the repeat item's Tag. spread0
                        ' decides only whether ctms2 or ctms opens.
                        If hasMultipleSelection Then
                            If spread0 IsNot Nothing Then
                                선택반복.Tag = selectedRowList
                                ShowCtms2()
                            Else
                                선택반복.Tag = selectedRowList
                                ShowCtms()
                            End If
                        Else
                            ' With a single row, the clicked cell is activated. Date and time
                            ' columns open ctms, and any other column sends an Enter keystroke
                            ' through AutoItX.
                            .SetActiveCell(e.Row, e.Column)
                            Select Case e.Column
                                Case .Columns("일자").Index, .Columns("시간").Index
                                    '우측 컨텍스트 메뉴(일자Del,시간Del,모두삭제)
                                    ShowCtms()
                                Case Else
                                    AutoIt.AutoItX.Send("{enter}", 0)
                            End Select
                        End If
                    End With
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The menu is allowed only when ContextMenuDisplay is on and PgName is one of the three ward
    ''' screens listed.
    ''' </summary>
    Private Function IsShowCtmsValid() As Boolean
        If Not ContextMenuDisplay Then Return False

        Dim currentPgName As String = PgName
        If currentPgName <> "병동등록" AndAlso currentPgName <> "병동기록지" AndAlso currentPgName <> "카덱스" Then Return False

        Return True
    End Function

    Private Sub ShowCtms()
        If Not IsShowCtmsValid() Then Return

        ctms.Show(MousePosition)
    End Sub

    Private Sub ShowCtms1()
        If Not IsShowCtmsValid() Then Return

        ctms1.Show(MousePosition)
    End Sub

    ''' <summary>
    ''' Unlike ShowCtms and ShowCtms1, this skips the screen check and requires only that spread0 is
    ''' set.
    ''' </summary>
    Private Sub ShowCtms2()
        If spread0 Is Nothing Then Return
        ctms2.Show(MousePosition)
    End Sub

    ''' <summary>
    ''' Acts only on sheet 0 and applies the edit setting for the target cell before anything else.
    ''' </summary>
    Private Sub sprNurseRecord_LeaveCell(sender As Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprNurseRecord.LeaveCell
        If sprNurseRecord.ActiveSheetIndex <> 0 Then Return

        Dim Neyong1 As String
        Dim Neyong2 As String

        With sprNurseRecord.Sheets(0)
            Call spreadEditSetting(e.NewRow, e.NewColumn)

            ' On a row change, a row left without problem and activity text has its time cleared,
            ' so an auto-stamped time does not linger. The row left behind is then resized.
            If e.Row <> e.NewRow Then
                Neyong1 = Trim(.Cells(e.Row, .Columns("간호문제").Index).Value)
                Neyong2 = Trim(.Cells(e.Row, .Columns("간호활동").Index).Value)
                If Trim(Neyong1) = "" And Trim(Neyong2) = "" Then
                    .Cells(e.Row, .Columns("시간").Index).Value = ""
                End If

                ' The current time is stamped only on entry into the first row after the data. If
                ' the last data row is 4, moving into row 5 stamps it.
                If e.NewRow = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1 Then
                    .Cells(e.NewRow, .Columns("시간").Index).Value = GetTime
                End If

                SetPreferHeight(e.Row, -1)
            Else
                ' Within one row, moving between the text columns shrinks the row only when it has
                ' text and is taller than 100. Leaving a text column for any other column always
                ' resets the height.
                Select Case e.Column
                    Case 1, 2
                        Select Case e.NewColumn
                            Case 1, 2
                                Neyong1 = Trim(.Cells(e.Row, .Columns("간호문제").Index).Value)
                                Neyong2 = Trim(.Cells(e.Row, .Columns("간호활동").Index).Value)
                                If Trim(Neyong1) <> "" Or Trim(Neyong2) <> "" Then
                                    If CInt(.Rows(e.Row).Height) > 100 Then
                                        SetPreferHeight(e.Row, -1)
                                    End If
                                End If
                            Case Else
                                SetPreferHeight(e.Row, -1)
                        End Select
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' Acts only on the past sheet. Outside the three ward screens, or when Public_Main is Nothing,
    ''' it repeats without asking, and only if spread0 is set. Otherwise it asks: answer 1 repeats,
    ''' answer 2 modifies through nsExchange, and anything else cancels.
    ''' </summary>
    Private Sub sprNurseRecord_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNurseRecord.CellDoubleClick
        If sprNurseRecord.ActiveSheet.SheetName <> "과거내역" Then Exit Sub

        Dim wksYmd As String = ""
        If Public_Main Is Nothing OrElse Not (Trim(Public_Main.PGNAME) = "병동등록" Or Trim(Public_Main.PGNAME) = "병동기록지" Or Trim(Public_Main.PGNAME) = "카덱스") Then
            If spread0 IsNot Nothing Then
                '일괄반복
                Select Case e.Column
                    ' A double-click on column 0 with a date repeats the run of rows for that date
                    ' starting at this row. An empty date falls back to repeating just this row.
                    Case 0
                        With sprNurseRecord.Sheets(1)
                            wksYmd = Mtrim(.Cells(e.Row, .Columns("일자").Index).Value)
                        End With
                        If Trim(wksYmd) <> "" Then
                            nsRepeatAll(e.Row, wksYmd)
                        Else
                            nsRepeat(e.Row)
                        End If
                    Case Else
                        '단일시간 반복
                        nsRepeat(e.Row)
                End Select
            End If
            Exit Sub
        End If

        Select Case MyMsg("간호기록을 반복/수정 하시겠습니까?", "반복&R", "수정&M", "취소&C", 1, "클 릭 소 프 트 (주)")
            Case 1
                Select Case e.Column
                    Case 0
                        With sprNurseRecord.Sheets(1)
                            wksYmd = Mtrim(.Cells(e.Row, .Columns("일자").Index).Value)
                        End With
                        If Trim(wksYmd) <> "" Then
                            nsRepeatAll(e.Row, wksYmd)
                        Else
                            nsRepeat(e.Row)
                        End If
                    Case Else
                        '단일시간 반복
                        nsRepeat(e.Row)
                End Select
            Case 2
                nsExchange(e.Row)
        End Select
    End Sub

    ''' <summary>
    ''' Acts only on sheet 0. Enter goes to KeyEnterEvent. F9 in a text column looks up the code
    ''' typed in the cell under type "07" and replaces the cell with the found name. An empty name
    ''' leaves the typed code in place.
    ''' </summary>
    Private Sub sprNurseRecord_DialogKey(sender As Object, e As FarPoint.Win.Spread.DialogKeyEventArgs) Handles sprNurseRecord.DialogKey
        Dim Row As Integer = 0
        Dim Column As Integer = 0

        If sprNurseRecord.ActiveSheetIndex <> 0 Then Return

        With sprNurseRecord.Sheets(0)
            Row = .ActiveRowIndex
            Column = .ActiveColumnIndex

            Select Case e.KeyCode
                Case Keys.Enter
                    KeyEnterEvent(Row, Column)
                Case Keys.F9
                    Select Case Column
                        Case .Columns("간호문제").Index, .Columns("간호활동").Index
                            Dim typeIdx As String = "07"    '간호기록지
                            Dim OrderCode As String = NumFormat(.Cells(Row, Column).Value)
                            Dim OrderItem As cspModCommon.clsKicho.ccStruct = cspModCommon.clsKicho.GetCCStruct(typeIdx, OrderCode, "00")
                            If OrderItem.Myung <> "" Then .Cells(Row, Column).Value = OrderItem.Myung
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Leaving edit mode in a text column turns permanent edit mode off.
    ''' </summary>
    Private Sub sprNurseRecord_EditModeOff(sender As Object, e As System.EventArgs) Handles sprNurseRecord.EditModeOff
        Dim col As Integer = 0

        If sprNurseRecord.ActiveSheetIndex <> 0 Then Return

        col = sprNurseRecord.Sheets(0).ActiveColumnIndex
        Select Case col
            Case 1, 2
                sprNurseRecord.EditModePermanent = False
        End Select
    End Sub


    Private Sub sprNurseRecord_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNurseRecord.EnterCell
        If sprNurseRecord.ActiveSheetIndex <> 0 Then Return

        SetTime(e.Row, e.Column)
    End Sub

    ''' <summary>
    ''' Replace-on-edit is on only in column 0. Korean input is on for the two text columns and off
    ''' elsewhere. The current time is stamped only when the time and both text cells are blank, so
    ''' rows that already have content keep their time.
    ''' </summary>
    Private Sub SetTime(ByVal row As Integer, ByVal col As Integer)
        Dim Nursing1 As String
        Dim Nursing2 As String
        Dim Cell As FarPoint.Win.Spread.Cell

        If sprNurseRecord.ActiveSheetIndex <> 0 Then Return

        With sprNurseRecord.Sheets(0)
            sprNurseRecord.EditModeReplace = (col = 0)
            Select Case col
                Case 1, 2
                    HanOn(sprNurseRecord)
                Case Else
                    HanOff(sprNurseRecord)
            End Select

            Cell = .Cells(row, .Columns("시간").Index)
            Nursing1 = Trim(.Cells(row, .Columns("간호문제").Index).Value)
            Nursing2 = Trim(.Cells(row, .Columns("간호활동").Index).Value)

            If Trim(Cell.Text) = "" And Trim(Nursing1) = "" And Trim(Nursing2) = "" Then
                Cell.Value = GetTime
            End If
        End With
    End Sub

    ''' <summary>
    ''' Walks down from hRow and repeats each row while its 작성일자 equals Ymd, stopping at the first
    ''' mismatch. Only a contiguous run is copied, never later rows of the same date.
    ''' </summary>
    Private Sub nsRepeatAll(ByVal hRow As Integer, ByVal Ymd As String)
        Dim wYmd As String = ""
        Dim cRow As Integer = 0

        With sprNurseRecord.Sheets(1)
            For cRow = hRow To .RowCount - 1
                wYmd = Mtrim(.Cells(cRow, .Columns("작성일자").Index).Value)
                If Trim(Ymd) <> Trim(wYmd) Then Exit For

                nsRepeat(cRow)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Scans spread0 when it is set, otherwise sheet 0, and skips rows with neither text. A match
    ''' needs the colon-free time and both trimmed texts to be equal, so "09:30" on the sheet
    ''' matches a time of "0930".
    ''' </summary>
    Private Function SameDataExists(ByVal time As String, ByVal value1 As String, ByVal value2 As String) As Boolean
        Dim value1Curr As String, value2Curr As String
        Dim sheet As FarPoint.Win.Spread.SheetView = sprNurseRecord.Sheets(0)
        If spread0 IsNot Nothing Then sheet = spread0

        With sheet
            For i As Integer = 0 To .RowCount - 1
                value1Curr = Trim(modComSpread.CellX(sheet, i, "간호문제").Value)
                value2Curr = Trim(modComSpread.CellX(sheet, i, "간호활동").Value)
                If value1Curr <> "" OrElse value2Curr <> "" Then
                    Dim timeCurrent As String = Replace(modComSpread.CellX(sheet, i, "시간").Text, ":", "")

                    If time = timeCurrent AndAlso value1Curr = value1 AndAlso value2Curr = value2 Then Return True
                End If
            Next
        End With
        Return False
    End Function

    ''' <summary>
    ''' Reads time and texts from a Sheets(1) row and returns when both texts are empty. It asks
    ''' before adding a duplicate, then appends after the last data row of spread0 or sheet 0.
    ''' </summary>
    Private Sub nsRepeat(ByVal hRow As Integer)
        Dim tmeX As String = ""
        Dim Neyong1 As String = ""
        Dim Neyong2 As String = ""
        Dim NewRow As Integer

        With sprNurseRecord.Sheets(1)
            tmeX = Replace(.Cells(hRow, .Columns("시간").Index).Text, ":", "")
            Neyong1 = Trim(.Cells(hRow, .Columns("간호문제").Index).Text)
            Neyong2 = Trim(.Cells(hRow, .Columns("간호활동").Index).Text)
        End With

        If Trim(Neyong1) = "" And Trim(Neyong2) = "" Then Exit Sub

        If SameDataExists(tmeX, Neyong1, Neyong2) = True Then
            ' The colon-free time is shown through the 00:00 pattern, so Val("0930") = 930 is
            ' displayed as "09:30".
            If Msg(String.Format("해당 시간({0:00:00})에 이미 동일한 내용이 입력되어 있습니다. 그래도 반복하시겠습니까?", Val(tmeX)), MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then Exit Sub
        End If

        If spread0 IsNot Nothing Then
            With spread0
                NewRow = CInt(.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)) + 1
                .Cells(NewRow, .Columns("시간").Index).Text = Format(myVal(tmeX), "00:00")
                .Cells(NewRow, .Columns("간호문제").Index).Value = Neyong1
                .Cells(NewRow, .Columns("간호활동").Index).Value = Neyong2

                ' Row height is the preferred height capped at 70% of the control height. With a
                ' height of 400 the cap is 280, so a preferred height of 350 becomes 280.
                Dim preferred1 As Integer = CInt(spread0.FpSpread.Height * 0.7)
                Dim autoTo As Integer = CInt(.GetPreferredRowHeight(NewRow, True))
                .Rows(NewRow).Height = IIf(preferred1 < autoTo, preferred1, autoTo)
            End With
        Else
            With sprNurseRecord.Sheets(0)
                NewRow = CInt(.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)) + 1
                .Cells(NewRow, .Columns("시간").Index).Text = Format(myVal(tmeX), "00:00")
                .Cells(NewRow, .Columns("간호문제").Index).Value = Neyong1
                .Cells(NewRow, .Columns("간호활동").Index).Value = Neyong2
                SetPreferHeight(NewRow, 0)
            End With
        End If


    End Sub

End Class
