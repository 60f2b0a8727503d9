' Prescription-spread input logic for the form: it builds the coverage-code choices for an
' insurance type, reacts when a spread cell leaves edit mode, sends or copies selected order rows,
' and inserts or updates herbal package (첩) rows. CheopInsert collects the package records stored
' in the 첩 cell tags of visible rows, opens frmCheopData with them, and passes the dialog's record
' to InputCheop. InputCheop adds or updates rows through SprInput and writes the record back onto
' the 첩 tag, which is where the next CheopInsert finds it. JrSaveCheckLogic bundles per-row save
' checks; each returns False to stop the save, some only after asking the user.
Imports ComPublic.SetUp
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModComSpread
Imports cspAI.Contracts

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver
    Implements IHCheop

    ''' <summary>
    ''' Builds a key-to-label map of coverage codes. Keys 0, 1, 2, 3, 5 and 6 are always present,
    ''' and the other keys depend on yuhyung, weibgu, hanbang and ymd. For example, yuhyung "04"
    ''' with weibgu "1", hanbang False and ymd at or past the later cutoff adds 8 (Self), 9, A, B, D
    ''' and E. ymd is compared as a string, so the comparison only orders correctly for fixed-width
    ''' yyyyMMdd values.
    ''' </summary>
    Public Shared Function GetGupyeoDict(ymd As String, weibgu As String, yuhyung As String, hanbang As Boolean) As Dictionary(Of String, String)
        Dim ysCodeDict As New Dictionary(Of String, String)

        ' Values outside 04–09 are cleared so that they fall into the Case Else branch of the next
        ' Select.
        Select Case Trim(yuhyung)
            Case "04", "05", "06", "07", "08", "09"
            Case Else
                yuhyung = ""
        End Select

        ysCodeDict("0") = "0  급  여"
        ysCodeDict("1") = "1  보험100%"
        ysCodeDict("2") = "2  비급여"
        ysCodeDict("3") = "3  100/100"
        ysCodeDict("5") = "5  삭  제"
        ysCodeDict("6") = "6  삭제(공상제외)"

        ' Only "04"/"05" and "07" get their own entries. "06", "08", "09" and cleared values share
        ' the Case Else branch.
        Select Case yuhyung
            Case "04", "05"
                If Trim(weibgu) = "1" Then
                    ysCodeDict("8") = "8  Self(지원실미전송)"
                Else
                    ysCodeDict("8") = "8  Refuse(지원실미전송)"
                End If
                ysCodeDict("9") = "9  Free"
                ' Hanbang adds only E, whatever the date. Otherwise A and B need ymd at or past
                ' the first cutoff, and D and E also need the later cutoff.
                If hanbang Then
                    ysCodeDict("E") = "E  100/90"
                ElseIf Trim(ymd) >= "20140401" Then
                    ysCodeDict("A") = "A  100/50"
                    ysCodeDict("B") = "B  100/80"
                    If Trim(ymd) >= "20180401" Then
                        ysCodeDict("D") = "D  100/30"
                        ysCodeDict("E") = "E  100/90"
                    End If
                End If
            Case "07"
                ysCodeDict("7") = "7  자보환자납부액"
                ysCodeDict("8") = "8  Free(지원실미전송)"
                ysCodeDict("9") = "9  Free"
            Case Else
                ysCodeDict("8") = "8  Free(지원실미전송)"
                ysCodeDict("9") = "9  Free"
        End Select

        Return ysCodeDict
    End Function

    ''' <summary>
    ''' For a column tagged "예", a qualifying record re-reads the active row into a one-element
    ''' jyRecord array, clears Yewe and runs the drug-shopping check. This happens only for
    ''' non-hanbang records past the cutoff, run from 진료실 or 수납등록, when an 인증키 is set for the
    ''' business. On failure the "예" cell is restored from pWecode and the handler returns, so the
    ''' 용법 handling below is skipped.
    ''' </summary>
    Private Sub sprCb_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrescriptionSpread.EditModeOff
        With PrescriptionSpread.ActiveSheet
            If .ActiveColumn.Tag = "예" Then
                If Not Hanbang AndAlso CurrentRecord.Ymd >= "20240614" Then
                    If Now.ToString("yyyyMMdd") >= "20240614" AndAlso (PGNAME = "진료실" Or PGNAME = "수납등록") Then
                        Dim wys As jyRecord() = New jyRecord(1 - 1) {}
                        Dim wLastRow As Integer = -1
                        YsRead(wys, wLastRow, .ActiveRowIndex, CurrentRecord.Ymd, False)
                        wys(0).Yewe = ""
                        ' Saup is one-based, so a Saup of "1" gives index 0 into 마약류투약내역조회.
                        Dim nSaup As Integer = Val(CurrentRecord.Saup) - 1
                        If Not IsNothing(BaseListR.마약류투약내역조회) Then
                            If BaseListR.마약류투약내역조회(nSaup).인증키 <> "" Then
                                PreventDrugShoppingChk(wys(0), 0, False, PJINCHAL)
                                If PDSFail Then
                                    CellX(PrescriptionSpread.ActiveSheet, PrescriptionSpread.ActiveSheet.ActiveRowIndex, "예").Value = CellX(PrescriptionSpread.ActiveSheet, PrescriptionSpread.ActiveSheet.ActiveRowIndex, "pWecode").Value
                                    ' The failure flag is cleared here so that a later edit does
                                    ' not see the previous result.
                                    PDSFail = False
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Leaving the 용법 column commits the row through LeaveRow before SuakCheck examines the
            ' sheet.
            If .SheetName = "진료내역" Then
                If .ActiveColumnIndex = .Columns("용법").Index Then
                    LeaveRow(CurrentRecord, False, False)
                    SuakCheck()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The default row of -1 is passed straight to Check. The popup appears only when Check returns
    ''' True.
    ''' </summary>
    Private Sub SuakCheck(Optional ByVal row As Integer = -1)
        Dim prsSuakCheckInSheetView = New SuakCheckInSheetView(Me)
        If Not prsSuakCheckInSheetView.Check(row) Then Return

        prsSuakCheckInSheetView.PopupMessage()
    End Sub

    ''' <summary>
    ''' Each selected row that has a non-empty yCode is sent to the order link separately.
    ''' </summary>
    Private Sub 처방코드전송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 처방코드전송.Click
        For Each rec In GetJyLinkList()
            OrderLink.OrderLinkLib.Instance.SendOrder(rec, Hanbang)
        Next
    End Sub

    Private Function GetJyLinkList() As List(Of jyRecord)
        Return GetJyLinkList(True)
    End Function

    ''' <summary>
    ''' With a block selection, every row up to the last data row that is selected in the active
    ''' column is collected; otherwise only the active row is. When passEmptyYsCode is True, rows
    ''' whose yCode is null or empty are dropped.
    ''' </summary>
    Private Function GetJyLinkList(passEmptyYsCode As Boolean) As List(Of jyRecord)
        Dim list As New List(Of jyRecord)
        With PrescriptionSpread.Sheets("진료내역")
            Dim addRow = Sub(row As Integer)
                             Dim ysCode = GetJyByRow(row).yCode
                             If passEmptyYsCode AndAlso String.IsNullOrEmpty(ysCode) Then Return

                             list.Add(GetJyByRow(row))
                         End Sub

            If IsBlockedSpread(PrescriptionSpread, PrescriptionSpread.ActiveSheetIndex) Then
                Dim lastRow = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                For row = 0 To lastRow
                    If .IsSelected(row, .ActiveColumnIndex) Then addRow(row)
                Next
            Else
                addRow(.ActiveRowIndex)
            End If
        End With
        Return list
    End Function

    ''' <summary>
    ''' The sender's Tag must hold an IDoctorRecord. Rows with an empty yCode are kept here, so
    ''' every selected row's name is appended to the progress note.
    ''' </summary>
    Private Sub 처방경과기록에입력_Click(sender As Object, e As EventArgs) Handles 처방경과기록에입력.Click
        Dim docRecord = CType(sender.Tag, IDoctorRecord)
        If docRecord IsNot Nothing Then
            For Each rec In GetJyLinkList(False)
                docRecord.AppendProgress(rec.Myung)
            Next
        End If
    End Sub


    Private Sub frmPrescriptions_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        OrderTimer?.Dispose()
        _diseaseRecommander?.Dispose()
    End Sub

    Private Sub chkTewonYak_CheckedChanged(sender As Object, e As EventArgs) Handles chkTewonYak.CheckedChanged
        NewbsSearch()
    End Sub

    ''' <summary>
    ''' The checkbox state is saved as soon as it changes, so it persists across sessions.
    ''' </summary>
    Private Sub chkOrderDay_CheckedChanged(sender As Object, e As EventArgs) Handles chkOrderDay.CheckedChanged
        Dim settings As New My.MySettings()
        settings.chkOrderDay = chkOrderDay.Checked
        settings.Save()
    End Sub

    Private Sub 참고사항등록_Click(sender As Object, e As EventArgs) Handles 참고사항등록.Click
        ' "Y" is passed only when the form is not in hanbang mode.
        Ref.CspKicho.Br(Public_Main.mUsrR, "70", If(Hanbang = False, "Y", ""), "", True)
    End Sub

    ''' <summary>
    ''' The record is passed ByRef, so the caller's record is changed. Item1 becomes jYsCode only
    ''' for yuhyung "07"/"08" when 자보청구사용 is set. Item2 always replaces bYsCode, and aYsCode is
    ''' either set to the ward code or cleared.
    ''' </summary>
    Private Sub SetHCheopDataByHotkeySettings(ByRef cdR As hCheopDataRecord)
        Dim yscode = HCheopDataData.GetCodeSettings(CurrentRecord.Yuhyung)
        If CurrentRecord.Yuhyung = "07" OrElse CurrentRecord.Yuhyung = "08" Then
            If BaseListData.첩약.자보청구사용 Then
                cdR.jYsCode = yscode.Item1
            End If
        End If

        cdR.bYsCode = yscode.Item2
        cdR.aYsCode = If(BaseListData.첩약.병동코드사용, "첩약-병동", "")
    End Sub

    ''' <summary>
    ''' Scans visible rows up to the last data row and returns the first whose 순번 equals tSeq, or
    ''' -1. Hidden rows are never matched.
    ''' </summary>
    Private Function GetRow_Seq(tSeq As Integer) As Integer
        With PrescriptionSpread.Sheets(0)
            For row = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                If .Rows(row).Visible AndAlso CInt(Val(CellX(PrescriptionSpread.Sheets(0), row, .Columns("순번").Index).Value)) = tSeq Then
                    Return row
                End If
            Next
        End With
        Return -1
    End Function

    ''' <summary>
    ''' Seq is refreshed from each row's current 순번 so that the dialog and InputCheop agree on row
    ''' identity. InputCheop is called whatever the dialog result; it exits when the returned record
    ''' has an empty cheopList.
    ''' </summary>
    Public Sub CheopInsert()
        Dim sv = PrescriptionSpread.Sheets(0)
        Dim cdList As New List(Of hCheopDataRecord)
        For row = 0 To sv.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
            Dim tv = sv.Cells(row, sv.Columns("첩").Index).Tag
            If sv.Rows(row).Visible AndAlso TypeOf tv Is hCheopDataRecord Then
                Dim rec = CType(tv, hCheopDataRecord)
                rec.Seq = Val(CellX(sv, row, "순번").Value)
                cdList.Add(rec)
            End If
        Next

        Dim hCheopNaeYoks() As jsRecord = Nothing
        frmSkCodes.skSpreadToType(hCheopNaeYoks)
        Using frm As New frmCheopData(_currentUser, CurrentRecord, OrderData, _itemRecord, cdList, hCheopNaeYoks)
            frm.ShowDialog()
            InputCheop(frm.CheopRecord)
        End Using
    End Sub

    ''' <summary>
    ''' A Seq of -1 means a new package: a main row is appended, then optionally a ward row, a claim
    ''' row, a Dcode follow-up row and a tysCode row. Any other Seq updates the existing row found
    ''' through GetRow_Seq.
    ''' </summary>
    Public Sub InputCheop(cdR As hCheopDataRecord, Optional loadedFromHotkey As Boolean = False) Implements IHCheop.InputCheop
        If cdR.cheopList Is Nothing OrElse cdR.cheopList.Count = 0 Then Exit Sub

        If loadedFromHotkey Then SetHCheopDataByHotkeySettings(cdR)

        With PrescriptionSpread.Sheets(0)
            ' Appends the ward-code row only for Weibgu "1" with aYsCode set, and does nothing
            ' when the sheet has no data rows.
            Dim addByungRow = Sub()
                                  With PrescriptionSpread.Sheets(0)
                                      Dim row = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                                      If row < 0 Then Exit Sub

                                      If CurrentRecord.Weibgu = "1" And cdR.aYsCode <> "" Then
                                          SprInput(New Prescription.Models.SprInputDto With {.ysCode = cdR.aYsCode, .row = -1, .orderChk = "N", .chongto = cdR.Chongto, .ilto = 1, .haesu = cdR.Haesu, .gu = "9", .reRead = True, .korMyung = cdR.Myung})
                                      End If
                                  End With
                              End Sub

            Dim crow As Integer
            Dim ps As cspCalculateStructure.clsCalculateStructure.wysRecord
            Dim brow As Integer
            If cdR.Seq = -1 Then
                ps = SprInput(New Prescription.Models.SprInputDto With {.ysCode = cdR.YsCode, .row = -1, .orderChk = "N", .chongto = 1, .ilto = 1, .haesu = 1, .gu = "9", .reRead = True, .CheopData = cdR})
                ' An empty code means SprInput added nothing, so no row is tagged.
                If ps.Code = "" Then Exit Sub

                ' Taken right after the main row is appended, so crow points at that row and not
                ' at the rows added after it.
                crow = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                If crow < 0 Then Exit Sub
                If CurrentRecord.Weibgu = "1" AndAlso cdR.aYsCode <> "" Then
                    ps = SprInput(New Prescription.Models.SprInputDto With {.ysCode = cdR.aYsCode, .row = -1, .orderChk = "N", .chongto = cdR.Chongto, .ilto = 1, .haesu = cdR.Haesu, .gu = "9", .reRead = True, .korMyung = cdR.Myung})
                End If

                If CurrentRecord.Yuhyung = "07" OrElse CurrentRecord.Yuhyung = "08" Then
                    If cdR.jYsCode <> "" Then
                        cdR.ChungGuCode = True
                        ps = SprInput(New Prescription.Models.SprInputDto With {.ysCode = cdR.jYsCode, .row = -1, .orderChk = "N", .chongto = cdR.Chongto, .ilto = cdR.daysHerb, .haesu = cdR.Haesu, .reRead = True, .junyongMyung = cdR.Myung, .CheopData = cdR})
                    End If
                End If

                ' ps holds the result of the most recent SprInput, so its Dcode can add one more
                ' row.
                If ps.Dcode <> "" Then ps = SprInput(New Prescription.Models.SprInputDto With {.ysCode = ps.Dcode, .row = -1})

                If Trim(CurrentRecord.Yuhyung) = "07" AndAlso Trim(cdR.tysCode) <> "" Then
                    ' ilto is daysHerb rounded to zero decimals in "+" mode.
                    ps = SprInput(New Prescription.Models.SprInputDto With {.ysCode = cdR.tysCode, .row = -1, .orderChk = "N", .chongto = cdR.herbsChongto, .ilto = modCommon.RoundD(cdR.daysHerb, 0, False, "+"), .haesu = 1, .reRead = True, .junyongMyung = "", .CheopData = cdR})
                End If

                brow = -1
                LeaveRowEvent(PrescriptionSpread, "진료내역")

                ' Seq is taken from the main row's 순번 so that later updates can find this row
                ' through GetRow_Seq.
                cdR.Seq = Val(CellX(PrescriptionSpread.Sheets(0), crow, "순번").Value)
            Else
                crow = GetRow_Seq(cdR.Seq)
                If crow > -1 Then
                    CellX(PrescriptionSpread.Sheets(0), crow, "명칭").Value = cdR.Myung
                    ' If the ward row is missing, it is appended and the jump skips the price
                    ' recalculation, which needs an existing row.
                    brow = GetRow_Seq(cdR.bSeq)
                    If brow <= -1 Then
                        addByungRow()
                        GoTo Add_tag
                    End If
                    Dim danga As Decimal = NumericV(CellX(PrescriptionSpread.Sheets(0), brow, "단가"), 0)
                    If danga > 0 And cdR.Kumak > 0 Then
                        CellX(PrescriptionSpread.Sheets(0), brow, "총").Value = 1
                        ' 일투 is derived from the amount and unit price: Kumak 30000 with danga
                        ' 12000 gives 총 1 and 일투 2.5, rounded to four decimals.
                        CellX(PrescriptionSpread.Sheets(0), brow, "일투").Value = modCommon.RoundD(cdR.Kumak / danga, 4, False, "")
                    End If
                End If
            End If
Add_tag:
            ' Storing the record on the 첩 tag is what lets CheopInsert read the package back
            ' later.
            CellX(PrescriptionSpread.Sheets(0), crow, "첩").Tag = cdR

            LeaveRow(CurrentRecord, False, False)
        End With
    End Sub

    ''' <summary>
    ''' Checks one jr/jy pair whose row is zero-based, so messages show row+1. Each check returns
    ''' True to continue the save.
    ''' </summary>
    Private Class JrSaveCheckLogic
        Private ReadOnly _view As frmPrescriptions
        Private ReadOnly _jr As jrRecord
        Private ReadOnly _jy As jyRecord
        Private ReadOnly _row As Integer

        Public Sub New(view As frmPrescriptions, jr As jrRecord, jy As jyRecord, row As Integer)
            _view = view
            _jr = jr
            _jy = jy
            _row = row
        End Sub

        ''' <summary>
        ''' For medication or injection items, the expected route text must match gubun. On a
        ''' mismatch the user is asked, and "No" stops the save.
        ''' </summary>
        Friend Function 투약경로체크_EMR인증() As Boolean
            If EMR인증.JyGubun.Is투약주사(_jy.Yakgu, _jy.hCode, _jy.mCode) Then
                Dim text As String = EMR인증.JyGubun.GetText(Nothing, _jy.Yakgu, _jy.hCode, _jy.mCode, Nothing)
                If text <> _jy.gubun Then
                    If modCommon.Msg($"{_row + 1}줄은 구분(투약 경로)가 `{text}`로 입력되어야 합니다.!! 계속 진행하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                        Return False
                    End If
                End If
            End If
            Return True
        End Function

        ''' <summary>
        ''' When JojeChk reports the item as already dispensed, any increase of Ilto or Haesu over
        ''' pIlto/pHaesu is blocked; decreases still pass.
        ''' </summary>
        Friend Function 조제완료체크() As Boolean
            If Not _view.Hanbang Then
                If ReimbursementLog.DrugQuantityAdjuster.JojeChk(
                        _jy.ysCode,
                        _jr.Auto,
                        _jy.OldJyAuto,
                        _jr.Chart,
                        _jr.Ymd,
                        False,
                        "01",
                        0,
                        0,
                        False) Then
                    If _jy.pIlto < _jy.Ilto Or _jy.pHaesu < _jy.Haesu Then
                        modCommon.Msg(_row + 1 & "줄은 이미 조제완료된 건입니다. 값을 증가할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                        Return False
                    End If
                End If
            End If

            Return True
        End Function

        ''' <summary>
        ''' Runs only on 수납등록 for users of part "9", with bCode 3–5, for rows saved earlier and not
        ''' yet settled. gsChk is changed only when the user picks option 1. Option 2 leaves it as
        ''' it is, and cancel returns False.
        ''' </summary>
        Friend Function 지원실처리여부체크(ByRef gsChk As String) As Boolean
            If BaseListR.진료실.지원실처리여부체크안함 Then
                Return True
            End If
            If Not _view.Hanbang AndAlso
                UCase(WSREC.Setup123) = "Y" AndAlso
                WSREC.Setup124 <= _jr.Ymd AndAlso
                Strings.Right(_view.PGNAME, 4) = "수납등록" AndAlso '진료실에서 지원실체크를 다시 하면 문제가 발생하므로
                _view._currentUser.Part = "9" AndAlso '사용자 권한이 간호사인것일때
                _jy.Gu <> "M" AndAlso '수납이 되지않았고
                _jy.OldJyAuto > 0 AndAlso '수납등록에서 저장된것이고
                Val(_jy.bCode) >= 3 And '외래, 건진약식, COVDI19
                Val(_jy.bCode) <= 5 Then
                ' Item1 must be positive for the comparison to run. Item2 is normalized so that
                ' any value other than "1" becomes "0".
                Dim values = ChRepository.GetValueOfJiwonCheck(_jr, _jy)
                If values.Item1 > 0 Then
                    If values.Item2 <> "1" Then
                        values.Item2 = "0"
                    End If

                    ' For bCode "03" with 채혈시검체크 set, the lab-existence lookup replaces the
                    ' repository value.
                    If modCommon.BaseListR.채혈시검체크 AndAlso _jy.bCode = "03" Then
                        values.Item2 = If(LaRepository.GetExistsOfLab(values.Item1, _jr, _jy), "1", "0")
                    End If

                    ' gsChk "Y" maps to "1" and anything else to "0" before comparing.
                    If values.Item2 <> If(_jy.gsChk = "Y", "1", "0") Then
                        Select Case modCommon.MyMsg($"{_row + 1}줄 `{_jy.Myung}`의{vbCrLf & vbCrLf}" +
                                 $" 지원실 처리여부가 다릅니다.{vbCrLf & vbCrLf}" +
                                 $" [1번] 지원실 처리여부대로 저장{vbCrLf}" +
                                 $" [2번] 수납등록 처리여부대로 저장{vbCrLf}" +
                                 " 다음중 선택하세요.",
                                                  "1번", "2번", "취소",
                                                  1, "예시시스템 (주)")
                            Case vbOK
                                '마우스 클릭시 자동화 방지 때문에 동의를 묻는다.
                                gsChk = If(values.Item2 = "1", "Y", "N")
                            Case vbAbort
                                Return False
                        End Select
                    End If
                End If
            End If

            Return True
        End Function

        ''' <summary>
        ''' In hanbang mode, an item with Yakgu and Jy28 both "1" whose three Hyul fields are all
        ''' empty needs confirmation to continue.
        ''' </summary>
        Friend Function 경혈입력필수체크() As Boolean
            If _view.Hanbang And Trim(_jy.ysCode) <> "" And
                Trim(_jy.Yakgu) = "1" And
                Trim(_jy.Jy28) = "1" And
                Trim(_jy.Hyul1) = "" And
                Trim(_jy.Hyul2) = "" And
                Trim(_jy.Hyul3) = "" Then
                If modCommon.Msg(_jy.ysCode + "(" + _jy.Myung + ") 은(는) 경혈필수입력 수가입니다.!!" &
                                vbCrLf & vbCrLf &
                                "그래도 계속하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                    Return False
                End If
            End If

            Return True
        End Function

        ''' <summary>
        ''' Only the first matching case reports. The first three cases block the save outright; a
        ''' missing name only asks. For example, a saved row (OldJyAuto &gt; 0) whose ysCode differs
        ''' from pYsCode is blocked.
        ''' </summary>
        Friend Function 비정상데이터체크() As Boolean
            If _jy.OldJyAuto > 0 AndAlso _jy.pYsCode <> _jy.ysCode Then
                modCommon.Msg($"{(_row + 1)}번째 줄 약수가코드가 잘못 수정되었습니다.!!!{vbCrLf}정상적인 방법으로 입력하세요.!!",
                              MessageBoxButtons.OK, 1, "")
                Return False
            ElseIf Trim(_jy.ysCode) <> "" And _jy.mIlto = 0 Then
                modCommon.Msg(_row + 1 & "번째 줄은 정상적인 입력이 아닙니다.!!!" & vbCrLf & "정상적인 방법으로 입력하세요.!!", MessageBoxButtons.OK, 1, "")
                Return False
            ElseIf Trim(_jy.ysCode) <> "" And UCase(_jy.Gu) <> "M" And (Trim(_jy.hCode) = "" Or Trim(_jy.mCode) = "") Then
                modCommon.Msg(_row + 1 & "번째 줄의 약수가 정보가 올바르지 않습니다. 확인해주세요.", MessageBoxButtons.OK, 1, "")
                Return False
            ElseIf Trim(_jy.ysCode) <> "" And Trim(_jy.Myung) = "" Then
                If modCommon.Msg((_row + 1) & "번째 줄은 명칭이 없습니다.!!" & vbCrLf & "그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo,
                   2, "") = DialogResult.No Then
                    Return False
                End If
            End If

            Return True
        End Function
    End Class

    ''' <summary>
    ''' Groups three Double price values, all set together by the constructor.
    ''' </summary>
    Private Structure DangaStruct
        Public inDanga As Double
        Public inKumak As Double
        Public ysDanga As Double

        Public Sub New(inDanga As Double, inKumak As Double, ysDanga As Double)
            Me.inDanga = inDanga
            Me.inKumak = inKumak
            Me.ysDanga = ysDanga
        End Sub
    End Structure

    Partial Private Class ComboSet
    End Class

End Class
