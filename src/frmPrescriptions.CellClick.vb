' Handles left and right clicks on the prescription spread, but only in the "처방일괄입력" program or
' when a chart is loaded. Left clicks do different things by position. On the corner cell they
' send the row codes to the disease recommender. On a column header they toggle check columns,
' keeping the toggle state in header row 0's Tag. On an ordinary cell they swap in combo cell
' types or block locked rows. Right clicks open header input boxes, run bulk dialogs, or set each
' context menu item's visibility and enabled state from the sheet name, program name, setup flags
' and the clicked row's values before showing the menu. Two local lambdas are shared by every
' branch: GetCol resolves columns by key, and SetCheck writes check values down the clicked
' column.
Option Strict Off
Option Explicit On

Imports cspAI.Features
Imports cspCalculateStructure.clsCalculateStructure
Imports cspControls.Common
Imports cspControls.Controls
Imports cspControls.Entity.Order
Imports CspControls.Enum
Imports cspControls.Models.ListS
Imports cspControls.Structure
Imports cspModComSpread.modComSpread
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModCommon.OrderLink
Imports cspModels.Commons
Imports cspModels.JRGroup
Imports cspVarSetup.clsVarSetup
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Spreadsheet
Imports MySql.Data.MySqlClient

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each branch reads the clicked row and column from e. Menu items keep their Visible and
    ''' Enabled values between clicks. So every branch that shows a menu must set each item it
    ''' depends on, and an item it leaves alone keeps whatever an earlier click gave it.
    ''' </summary>
    Private Sub sprCb_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles PrescriptionSpread.CellClick

        ' Entry guard: with any other program name and a blank chart after Trim, the click falls
        ' through and nothing happens at all.
        If PGNAME = "처방일괄입력" OrElse Trim(CurrentRecord.Chart) <> "" Then
            With PrescriptionSpread.ActiveSheet
                Dim Sheet As FarPoint.Win.Spread.SheetView = PrescriptionSpread.ActiveSheet
                ' GetCol looks up a column index by key through GetActiveSheetColumnIndex, always
                ' passing the fixed "sprCbACTIVESHEET" argument. Lookups therefore go by key, not
                ' by fixed positions, and follow whatever sheet is active when the lambda runs.
                Dim GetCol = Function(p As String) GetActiveSheetColumnIndex(PrescriptionSpread, "sprCbACTIVESHEET", p)

                ' SetCheck always writes to e.Column, captured from this event, over every row
                ' from 0 to RowCount - 1. With f True it writes p into every row. With f False it
                ' only flips rows whose current value equals p to the other of 0 and 1.
                Dim SetCheck = Sub(p As Integer, f As Boolean)

                                   Dim i As Integer

                                   ' For p = 1, a column with no cell type first gets a
                                   ' CheckBoxCellType so the written values appear as check boxes.
                                   ' For p = 0 the column's cell type is left untouched.
                                   If p = 1 Then
                                       If Sheet.Columns(e.Column).CellType Is Nothing Then Sheet.Columns(e.Column).CellType = New CheckBoxCellType()
                                   End If

                                   For i = 0 To Sheet.RowCount - 1

                                       If f Then
                                           Sheet.Cells(i, e.Column).Value = p
                                       Else
                                           ' Example with p = 0 and f False: a row holding 0
                                           ' becomes 1, and a row holding 1 stays 1. Empty cells
                                           ' are compared after passing through NVC, so they flip
                                           ' only if NVC turns them into p.
                                           If NVC(Sheet.Cells(i, e.Column).Value) = p Then
                                               Sheet.Cells(i, e.Column).Value = NVC(IIf(p = 1, 0, 1))
                                           End If
                                       End If

                                   Next

                               End Sub

                ' The left button has three cases, tested in order: both header flags set (the
                ' corner cell), column header only, and an ordinary cell. Any other button except
                ' the right one does nothing.
                If e.Button = MouseButtons.Left Then

                    ' ColumnHeader and RowHeader both true means the top-left corner was clicked.
                    ' This is handled only on the "진료내역" sheet, and only when BaseListR.Ai.사용안함 is
                    ' False.
                    If e.ColumnHeader AndAlso e.RowHeader AndAlso (PrescriptionSpread.ActiveSheet.SheetName = "진료내역") Then

                        If BaseListR.Ai.사용안함 = False Then

                            ' Cancelling the event keeps the spread's own corner-click handling
                            ' from running alongside the recommendation request.
                            e.Cancel = True
                            Dim myList = New List(Of String)

                            ' Collects yCode from each row up to the last row that holds data,
                            ' skipping blank codes and keeping duplicates in row order. Results do
                            ' not come back as a return value; they arrive later through the
                            ' SendDisease callback passed at 73.
                            For i = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                                Dim JRRecord As jyRecord = GetJyByRow(i)
                                If String.IsNullOrWhiteSpace(JRRecord.yCode) Then Continue For
                                myList.Add(JRRecord.yCode)
                            Next

                            _diseaseRecommander.Recommand(myList, New PredictDisease.SendEventHandler(AddressOf SendDisease))

                        End If

                    ElseIf e.ColumnHeader Then

                        ' Column-header left clicks in "병동등록" toggle checks. In every other
                        ' program the only header action is the Verbal Order toggle at 125.
                        If PGNAME = "병동등록" Then

                            Select Case PrescriptionSpread.ActiveSheet.SheetName

                                Case "전체내역"

                                    ' The toggle state lives in the Tag of header row 0 of the
                                    ' clicked column. Val of a missing or blank Tag gives 0, so
                                    ' the first click stores 1. Example: Tag empty → 0 → 1 →
                                    ' SetCheck(1, False). A second click turns 1 into 0 →
                                    ' SetCheck(0, False).
                                    Dim myVal As Integer = CInt(Val(Sheet.ColumnHeader.Cells(0, e.Column).Tag))

                                    myVal = IIf(myVal = 0, 1, 0)
                                    Sheet.ColumnHeader.Cells(0, e.Column).Tag = myVal
                                    SetCheck(myVal, False)

                                Case "진료내역"

                                    ' The pickup toggle applies only when the selected tab of
                                    ' Public_Main.frmJd_Ib.Tab_Main has the Tag "PICKUP" and the
                                    ' clicked header is column P. Other header clicks on this
                                    ' sheet do nothing.
                                    If Trim(Public_Main.frmJd_Ib.Tab_Main.SelectedTab.Tag) = "PICKUP" AndAlso e.Column = Sheet.Columns("P").Index Then

                                        Dim myVal As Integer = CInt(Val(Sheet.ColumnHeader.Cells(0, e.Column).Tag))

                                        myVal = IIf(myVal = 0, 1, 0)
                                        Sheet.ColumnHeader.Cells(0, e.Column).Tag = myVal

                                        For i = 0 To Sheet.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                                            ' Rows whose BS value is "1" or "2" keep their P
                                            ' value; every other row up to the last data row gets
                                            ' the toggled value. GetCol("P") is the same column as
                                            ' e.Column here because of the check at 93.
                                            Dim MYN = Trim(Sheet.Cells(i, GetCol("BS")).Value)
                                            If MYN = "1" Or MYN = "2" Then Continue For
                                            Sheet.Cells(i, GetCol("P")).Value = myVal
                                        Next

                                    End If

                            End Select

                            ' This check runs after the Select above, still inside "병동등록". It
                            ' needs the "Acting" sheet, a selected tab tagged "ACTING", a click on
                            ' one of the C1 to C6 headers, and at least one row.
                            If PrescriptionSpread.ActiveSheet.SheetName = "Acting" And Trim(Public_Main.frmJd_Ib.Tab_Main.SelectedTab.Tag) = "ACTING" AndAlso (e.Column = GetCol("C1") Or e.Column = GetCol("C2") Or e.Column = GetCol("C3") Or e.Column = GetCol("C4") Or e.Column = GetCol("C5") Or e.Column = GetCol("C6")) AndAlso Sheet.RowCount > 0 Then

                                Dim myVal As Integer = CInt(Val(Sheet.ColumnHeader.Cells(0, e.Column).Tag))

                                myVal = IIf(myVal = 0, 1, 0)
                                Sheet.ColumnHeader.Cells(0, e.Column).Tag = myVal

                                For i = 0 To Sheet.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                                    ' Each check column is paired with the cell two columns to its
                                    ' right. After ":" is removed and the text trimmed, only rows
                                    ' where that cell is non-empty receive the toggled value.
                                    ' Example: "12:00" → "1200" gets set; ":" → "" is skipped.
                                    If Trim(Replace(Sheet.Cells(i, e.Column + 2).Text, ":", "")) <> "" Then Sheet.Cells(i, e.Column).Value = myVal
                                Next

                            End If

                        Else

                            ' The state comes from row 0 only. If row 0 of column C is True, every
                            ' row becomes False; otherwise every row, row 0 included, becomes
                            ' True.
                            If PrescriptionSpread.ActiveSheet.SheetName = "Verbal Order" AndAlso Sheet.RowCount > 0 Then

                                Dim myCheck As Boolean = True

                                If Sheet.Cells(0, Sheet.Columns("C").Index).Value = True Then myCheck = False

                                For i = 0 To Sheet.RowCount - 1
                                    Sheet.Cells(i, Sheet.Columns("C").Index).Value = myCheck
                                Next

                            End If


                        End If

                    Else
                        ' Ordinary cell left clicks are handled per sheet. Only "전체내역" and "진료내역"
                        ' do anything here.
                        Select Case PrescriptionSpread.ActiveSheet.SheetName
                            Case "전체내역"

                                ' The row's record is the jyRecord held in the Tag of its "명칭"
                                ' cell. When that Tag is Nothing, a fresh jyRecord stands in, so
                                ' the Etc18 and JGubun checks below compare against its defaults.
                                Dim myJY = .Cells(e.Row, .Columns("명칭").Index).Tag
                                Dim JRRecord As jyRecord = If(myJY Is Nothing, New jyRecord, CType(myJY, jyRecord))

                                ' The operation mode is reset on every click: Normal for the
                                ' listed check and time columns so their cells can be edited, and
                                ' ExtendedSelect for everything else. Each column's Tag is read
                                ' with ToString, so every column on this sheet needs a Tag.
                                If {"P", "T1", "T2", "T3", "T4", "T5", "T6", "Time1", "Time2", "Time3", "Time4", "Time5", "Time6",
                                    "Nurse1", "Nurse2", "Nurse3", "Nurse4", "Nurse5", "Nurse6"}.Contains(Sheet.Columns(e.Column).Tag.ToString) Then
                                    '간호는 클릭 가능
                                    PrescriptionSpread.Sheets("전체내역").OperationMode = FarPoint.Win.Spread.OperationMode.Normal
                                Else
                                    PrescriptionSpread.Sheets("전체내역").OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
                                End If

                                Select Case e.Column
                                    Case Sheet.Columns("P").Index

                                        ' Pickup changes are refused first when Etc18 is "1", and
                                        ' then when Acting_Locked reports the row locked. Each
                                        ' refusal shows a toast and leaves the handler, so a row
                                        ' matching both only shows the first message.
                                        If JRRecord.Etc18 = "1" Then '전체내역은 날짜가 없으므로 오늘날짜 처럼 판단
                                            ToastNotification.Show(PrescriptionSpread, "투약보고된 항목이 존재합니다. 픽업을 변경할 수 없습니다.", eToastPosition.MiddleCenter)
                                            Exit Sub
                                        End If

                                        If Acting_Locked(e.Row, "전체내역") Then
                                            ToastNotification.Show(PrescriptionSpread, "액팅완료된 항목이 존재합니다. 픽업을 변경할 수 없습니다.", eToastPosition.MiddleCenter)
                                            Exit Sub
                                        End If

                                    Case Sheet.Columns("Time1").Index

                                        ' On Time1, rows whose JGubun is "di" are refused only
                                        ' while 투석오더사용여부 is on. PrevActing(e.Row) runs after the
                                        ' toast and before leaving.
                                        If JRRecord.JGubun = "di" AndAlso 투석오더사용여부 Then
                                            ToastNotification.Show(PrescriptionSpread, "투석실 처방은 병동에서 처리할 수 없습니다..!!", eToastPosition.MiddleCenter)
                                            PrevActing(e.Row)
                                            Exit Sub
                                        End If

                                End Select

                            Case "진료내역"

                                ' The code and 항 values are read before the column switch.
                                ' HangCode gates the 침술 and 혈 branches, and no is reformatted
                                ' before HyulSet.
                                Dim no = Trim(Sheet.Cells(e.Row, Sheet.Columns("코드").Index).Value)
                                Dim HangCode = Trim(Sheet.Cells(e.Row, Sheet.Columns("항").Index).Value)

                                ' Both lock helpers run for every cell click on this sheet, before
                                ' any column-specific handling, whichever column was clicked.
                                Yakguk_Locked(e.Row, "진료내역")
                                Acting_Locked(e.Row, "진료내역")

                                Select Case e.Column
                                    Case Sheet.Columns("구분").Index

                                        ' The 구분 cell gets a fresh combo cell type from
                                        ' ComboSet.GetGubunCell on each click.
                                        PrescriptionSpread.ActiveSheet.Cells(e.Row, e.Column).CellType = ComboSet.GetGubunCell

                                    Case GetCol("G")

                                        ' The type value comes from CurrentRecord.Yuhyung in batch
                                        ' mode, otherwise from the main form's combo. Only "04" to
                                        ' "09" pass through unchanged; anything else, blank
                                        ' included, becomes "". Example: "05" stays "05", while
                                        ' "01" becomes "".
                                        Dim myGu As String = If(PGNAME = "처방일괄입력", CurrentRecord.Yuhyung, Public_Main.com_Yuhyung.SelectedValue)

                                        Select Case Trim(myGu)
                                            Case "04", "05", "06", "07", "08", "09"
                                            Case Else
                                                myGu = ""
                                        End Select

                                        ' The G combo is built from the record's Ymd and Weibgu,
                                        ' the filtered type and Hanbang. The "!{Down}" key send
                                        ' (Alt+Down) then opens its dropdown right away, so one
                                        ' click shows the list.
                                        PrescriptionSpread.ActiveSheet.Cells(e.Row, e.Column).CellType = ComboSet.GetGupyeoCell(CurrentRecord.Ymd, CurrentRecord.Weibgu, myGu, Hanbang)

                                        AutoIt.AutoItX.Send("!{Down}", 0) '화살표 열기
                                    Case GetCol("가감")
                                        BasisSet(e.Row)
                                    Case GetCol("가감코드")
                                        ' Only the first letter, upper-cased, of 가감 and 가구
                                        ' matters. Example: "h..." → "H". For H, the H list is
                                        ' added unless 가구 also starts with H. A or S adds the B
                                        ' list. Any other letter adds nothing.
                                        Dim myGagam = UCase(Strings.Left(Trim(Sheet.Cells(e.Row, GetCol("가감")).Value), 1))
                                        Dim myGagu = UCase(Strings.Left(Trim(Sheet.Cells(e.Row, GetCol("가구")).Value), 1))
                                        Select Case myGagam
                                            Case "H"
                                                If myGagu = "H" Then
                                                Else
                                                    seCodeComboAdd("H", e.Row)
                                                End If
                                            Case "A", "S"
                                                seCodeComboAdd("B", e.Row)
                                        End Select
                                    Case GetCol("침술")

                                        Dim myMok = Trim(Sheet.Cells(e.Row, GetCol("목")).Value)

                                        ' ChimsulSet runs only for rows with 항 "04" and 목 "11".
                                        ' Clicks on this column in other rows change nothing.
                                        If HangCode = "04" And myMok = "11" Then
                                            ChimsulSet(e.Row)
                                        End If

                                    Case GetCol("혈1"), GetCol("혈2"), GetCol("혈3")

                                        ' For 항 "04" rows, the code is passed through NumFormat
                                        ' before HyulSet receives it together with the row and the
                                        ' clicked 혈 column. Other rows are ignored.
                                        If HangCode = "04" Then
                                            no = NumFormat(no)
                                            Call HyulSet(no, e.Row, e.Column)
                                        End If

                                    Case GetCol("참고사항")

                                        ' The 참고사항 cell becomes the combo returned by
                                        ' ComboSet.GetChamgoCell each time it is clicked.
                                        PrescriptionSpread.ActiveSheet.Cells(e.Row, e.Column).CellType = ComboSet.GetChamgoCell

                                End Select

                        End Select
                    End If

                ElseIf e.Button = MouseButtons.Right Then

                    ' Right clicks are handled per sheet: "전체내역", "진료내역", "PRN" or "인슐린처방",
                    ' "Acting", "Verbal Order" and "타과오더". Other sheets show nothing.
                    Select Case PrescriptionSpread.ActiveSheet.SheetName

                        Case "전체내역"
                            ' The active cell is moved to the right-clicked cell first, so the
                            ' menu actions that follow work on that row.
                            SetActiveCell_RClick(PrescriptionSpread, e)

                            If e.ColumnHeader Then

                                Select Case e.Column
                                    ' A right click on the P or T1 to T6 headers asks for a bulk
                                    ' action. Answer 1 calls SetCheck(1, False), answer 2 calls
                                    ' SetCheck(0, False), and answer 3 calls SetCheck(0, True),
                                    ' which writes 0 into every row. Any other return changes
                                    ' nothing.
                                    Case Sheet.Columns("P").Index,
                                        Sheet.Columns("T1").Index,
                                        Sheet.Columns("T2").Index,
                                        Sheet.Columns("T3").Index,
                                        Sheet.Columns("T4").Index,
                                        Sheet.Columns("T5").Index,
                                        Sheet.Columns("T6").Index

                                        Select Case MyMsg("일괄 체크구분을 선택하세요.", "전체선택", "미처리취소", "전체취소", 1, "샘 플 메 디 (주)")
                                            Case 1
                                                SetCheck(1, False)
                                            Case 2
                                                SetCheck(0, False)
                                            Case 3
                                                SetCheck(0, True)
                                        End Select

                                End Select
                            Else

                                ' Select Case True takes the first option that is checked, pickup
                                ' before acting. If neither is checked, no menu appears.
                                Select Case True

                                    Case optPickup.Checked

                                        'Pickup 옵션 선택시 새로운 처방입력 안되게

                                        If TypeOf Sheet.Cells(e.Row, Sheet.Columns("코드").Index).Tag IsNot odrRecord Then Exit Sub

                                        전체내역처방으로전송.Visible = True
                                        전체처방으로전송간호.Visible = True
                                        ' The pickup menu shows only the three send items and
                                        ' hides the selection, cancel and time-edit items used in
                                        ' acting mode.
                                        tss처방으로전송.Visible = True

                                        선택.Visible = False
                                        취소.Visible = False
                                        시간수정.Visible = False

                                        ctmsALL.Show(Cursor.Position)

                                    Case optActing.Checked
                                        전체내역처방으로전송.Visible = False
                                        전체처방으로전송간호.Visible = False
                                        ' Acting mode reverses the pickup visibility. The reason
                                        ' item appears only when GetList_ActingRowCol finds at
                                        ' least one 미투약사유 entry in the active sheet.
                                        tss처방으로전송.Visible = False
                                        선택.Visible = True
                                        취소.Visible = True
                                        시간수정.Visible = True

                                        미투약사유입력.Visible = GetList_ActingRowCol(PrescriptionSpread.ActiveSheet, SelectGubun.미투약사유).Count > 0
                                        ctmsALL.Show(Cursor.Position)

                                End Select

                            End If

                        Case "진료내역"

                            ' 전산코드, 항 and 목 are read up front. no feeds the 검체채취 menu text, and
                            ' nox and nos drive most of the menu rules below.
                            Dim no = Trim(CellX(Sheet, e.Row, "전산코드").Value)
                            Dim nox = Trim(Sheet.Cells(e.Row, GetCol("항")).Value)
                            Dim nos = Trim(Sheet.Cells(e.Row, GetCol("목")).Value)

                            If e.ColumnHeader Then

                                Select Case e.Column
                                    ' A right click on the 예, 일투, D or 총 header clears and shows
                                    ' txtSpread, attaches the column's Tag to it, focuses it, and
                                    ' positions it over the header through SprHeader_Ctrl with
                                    ' sheet index 0.
                                    Case GetCol("예"), GetCol("일투"), GetCol("D"), GetCol("총")
                                        txtSpread.Text = ""
                                        txtSpread.Visible = True
                                        txtSpread.Tag = Sheet.Columns(e.Column).Tag

                                        txtSpread.Focus()
                                        SprHeader_Ctrl(PrescriptionSpread, e.Column, txtSpread, 0, -1)

                                    Case GetCol("G")
                                        Dim myGu As String

                                        ' The value chosen in the dialog goes into G on every row
                                        ' up to the last data row, except rows whose G is "M". A
                                        ' Nothing result skips every row, so cancelling leaves the
                                        ' column as it was.
                                        myGu = myDialog.ShowList(GetGupyeoDict(CurrentRecord.Ymd, CurrentRecord.Weibgu, CurrentRecord.Yuhyung, Hanbang), "Gu를 선택하세요.")

                                        With Sheet

                                            For i = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                                                If CellX(Sheet, i, "G").Value = "M" Then Continue For

                                                If myGu Is Nothing Then Continue For

                                                .Cells(i, GetCol("G")).Value = myGu

                                            Next i

                                        End With

                                End Select

                            Else

                                Dim myCode = Trim(Sheet.Cells(e.Row, GetCol("코드")).Value)
                                Dim myMyung = Trim(Sheet.Cells(e.Row, GetCol("명칭")).Value)
                                Dim myYakgu As String

                                ' Row-header right clicks on rows with a blank code are ignored.
                                ' Non-Hanbang rows with 항 "05", 목 "16" and 약구 "1" go straight to
                                ' 의뢰종류 for 마취전문의. Any other row gets the 의뢰기관 menu, whose three
                                ' items appear only when not Hanbang.
                                If e.RowHeader Then

                                    If Trim(myCode) = "" Then Exit Sub

                                    myYakgu = Trim(Sheet.Cells(e.Row, GetCol("약구")).Value)

                                    If Hanbang = False And Trim(nox) = "05" And Trim(nos) = "16" And Trim(myYakgu) = "1" Then

                                        '마취전문의 의뢰 시
                                        의뢰종류(마취전문의, Nothing)

                                    Else
                                        위탁검사의뢰기관.Visible = IIf(Hanbang = True, False, True)
                                        방사선판독의뢰기관.Visible = IIf(Hanbang = True, False, True)
                                        마취전문의.Visible = IIf(Hanbang = True, False, True)

                                        ctms의뢰기관메뉴.Show(Cursor.Position)

                                    End If

                                    ' Leaving here keeps a row-header click from falling through
                                    ' to the cell menus below.
                                    Exit Sub

                                End If



                                '셀 클릭 클릭시
                                SetActiveCell_RClick(PrescriptionSpread, e)

                                Select Case e.Column

                                    Case GetCol("G")

                                        ' Right-clicking G only runs LeaveRow on CurrentRecord
                                        ' with both flags False; no menu is shown.
                                        LeaveRow(CurrentRecord, False, False)

                                    Case GetCol("예")
                                        If Trim(myCode) = "" Then Exit Sub
                                        YsChange = False

                                        Dim myDanul As String = "03"
                                        Dim mypre As String = ""
                                        Dim myC() As String

                                        ' BrSearch is loaded by reflection from cspSeek.dll, with
                                        ' "H" or "Y" chosen by Hanbang and the category "03". Its
                                        ' answer is read back from mypre afterwards, so the call
                                        ' has to fill mypre.
                                        DllReflection("cspSeek.dll", "clsSeek").BrSearch(WSREC, DbConnection, IIf(Hanbang, "H", "Y"), mypre, myDanul)

                                        myC = Split(mypre, ",")
                                        ' mypre is read as comma-separated fields. A blank first
                                        ' field leaves the handler. Example: "X,ABC" → 예 = "ABC",
                                        ' then MultiYongbupAdd spreads it. A single field leaves 예
                                        ' unchanged, but LeaveRow still runs.
                                        If Trim(myC(0)) = "" Then Exit Sub

                                        If myC.Length > 1 Then
                                            Sheet.Cells(e.Row, GetCol("예")).Value = Trim(myC(1))
                                            MultiYongbupAdd(PrescriptionSpread.ActiveSheet, GetCol("코드"), Trim(myC(1)), GetCol("예"), True, Nothing, 0)
                                        End If
                                        LeaveRow(CurrentRecord, False, False)

                                    Case GetCol("용법")

                                        If Trim(myCode) = "" Then Exit Sub
                                        ' YsChange is cleared before the 용법 dialog and set again
                                        ' at 452 from whether the result differs from the value
                                        ' before the dialog.
                                        YsChange = False

                                        Dim myGu As String = Trim(Sheet.Cells(e.Row, GetCol("G")).Value)
                                        Dim mya As String = Trim(Sheet.Cells(e.Row, GetCol("G")).Value)
                                        Dim myBunwi As String = Trim(Sheet.Cells(e.Row, GetCol("예")).Value)
                                        Dim myYongbup As String = Trim(Sheet.Cells(e.Row, GetCol("용법")).Value)
                                        Dim myChamgo As String = Trim(Sheet.Cells(e.Row, GetCol("참고사항")).Value)
                                        Dim myPart As String = Trim(Sheet.Cells(e.Row, GetCol("부서")).Value)
                                        Dim mySub As String = Trim(Sheet.Cells(e.Row, GetCol("지원")).Value)
                                        ' D is read through NumericV with 1 as the fallback value,
                                        ' so a blank or non-numeric D reaches YongbupLoad as 1.
                                        Dim myD As String = NumericV(Sheet.Cells(e.Row, Sheet.Columns("D").Index), 1D)

                                        Dim myTime = Trim(Sheet.Cells(e.Row, Sheet.Columns("액팅시간").Index).Value)
                                        Dim myStr As String

                                        With New clsComPublic
                                            myStr = .YongbupLoad(myCode, myMyung, myGu, myD, myYongbup, myChamgo, nox, nos, myBunwi, myPart, Hanbang, myTime)
                                        End With

                                        ' Comparing a String with Nothing in VB is also true for
                                        ' "", so an empty result leaves the handler too, with no
                                        ' cells changed.
                                        If myStr = Nothing Then Exit Sub

                                        ' The result is split on Chr(1), and its first field
                                        ' always replaces 용법. Only a result with exactly three
                                        ' fields also updates 참고사항, 액팅시간 and possibly D; a result
                                        ' with two or four fields updates 용법 alone.
                                        Dim strData() As String = Split(myStr, Chr(1))

                                        Dim objReturn As String = Nothing
                                        Dim myLen As Integer = 0

                                        Sheet.Cells(e.Row, Sheet.Columns("용법").Index).Value = strData(0)

                                        Select Case strData.Length

                                            Case 3

                                                objReturn = strData.ElementAt(2)

                                                ' A third field made only of commas counts as no
                                                ' time list. 액팅시간 is then set to Nothing, and
                                                ' Nothing is later passed on to MultiYongbupAdd.
                                                If Replace(objReturn, ",", "") = "" Then objReturn = Nothing

                                                Sheet.Cells(e.Row, Sheet.Columns("용법").Index).Value = strData.ElementAt(0)
                                                Sheet.Cells(e.Row, Sheet.Columns("참고사항").Index).Value = strData.ElementAt(1)
                                                Sheet.Cells(e.Row, Sheet.Columns("액팅시간").Index).Value = objReturn

                                                ' D becomes the length of the comma-free time list
                                                ' divided by 4, rounded by CInt (banker's rounding).
                                                ' Example: "0900,1300,1800" → 12 characters → 3. A
                                                ' 6-character list gives 1.5 → 2. A zero result
                                                ' leaves D unchanged.
                                                myLen = CInt(Len(Replace(objReturn, ",", "")) / 4)

                                                If myLen > 0 Then
                                                    Sheet.Cells(e.Row, Sheet.Columns("D").Index).Value = myLen
                                                End If

                                        End Select

                                        ' YsChange is True only when the returned 용법 differs from
                                        ' the value read before the dialog.
                                        YsChange = If(myYongbup = strData(0), False, True)

                                        Dim myCode2 As String = Trim(Sheet.Cells(e.Row, GetCol("용법")).Value)
                                        ' objReturn and myLen stay Nothing and 0 unless the
                                        ' three-field case ran, so other rows only receive the
                                        ' time list and count when one was returned.
                                        MultiYongbupAdd(PrescriptionSpread.ActiveSheet, Sheet.Columns("코드").Index, myCode2, Sheet.Columns("용법").Index, False, objReturn, myLen)

                                        LeaveRow(CurrentRecord, False, False)

                                    Case GetCol("확인코드")
                                        If Trim(myCode) = "" Then Exit Sub
                                        YsChange = False

                                        Dim myDanul As String = "02"
                                        Dim mypre As String = ""

                                        ' The same search runs with category "02". Its second
                                        ' field is appended to the current 확인코드 text rather than
                                        ' replacing it; example: "A" followed by "B" gives "AB".
                                        ' Unlike 예 and 용법, no LeaveRow follows.
                                        DllReflection("cspSeek.dll", "clsSeek").BrSearch(WSREC, DbConnection, IIf(Hanbang, "H", "Y"), mypre, myDanul)

                                        Dim myC() As String = Split(mypre, ",")
                                        If Trim(myC(0)) = "" Then Exit Sub

                                        If myC.Length > 1 Then
                                            Dim mybun As String = Sheet.Cells(e.Row, GetCol("확인코드")).Text
                                            Sheet.Cells(e.Row, GetCol("확인코드")).Value = mybun & myC(1)
                                        End If

                                    Case GetCol("일투"), GetCol("D")

                                        ' 일투 and D cells go to ilto_Divide_Input with the column's
                                        ' trimmed Tag, True, and the clicked row and column.
                                        ilto_Divide_Input(Trim(Sheet.Columns(e.Column).Tag), True, e.Row, e.Column)

                                    Case Sheet.Columns("총").Index

                                        ' The total is entered only when IsBlockedSpread returns
                                        ' True for the active sheet. The input is rejected when
                                        ' blank or non-numeric.
                                        If IsBlockedSpread(PrescriptionSpread, PrescriptionSpread.ActiveSheetIndex) = False Then Exit Sub

                                        Dim str = InputBox("총투를 입력해주세요.", "총투를 입력해주세요.", "", -1, -1)

                                        If Trim(str) = "" Then Exit Sub

                                        If Not IsNumeric(str) Then
                                            Msg("숫자형식만 입력해주세요.", MessageBoxButtons.OK, 1, "")
                                            Exit Sub
                                        End If

                                        ' IsNumeric accepts decimals, and CInt rounds them with
                                        ' banker's rounding. Example: "2.5" → 2, "3.5" → 4.
                                        Dim ChongtoNo As Integer = CInt(str) '스프레드에 보여지는게 문자열이므로
                                        ' Only the first selection range is used. ChongtoCheck
                                        ' runs for each row in it; Nothing lets the value be
                                        ' written, and any other result is shown as a message for
                                        ' that row before moving on.
                                        Dim myRange = Sheet.GetSelection(0)

                                        For i = myRange.Row To (myRange.Row + myRange.RowCount - 1)

                                            Dim myChk = ChongtoCheck(i, CStr(ChongtoNo))
                                            If myChk = Nothing Then

                                                '코드란이 비어있지 않다면
                                                If Trim(Sheet.Cells(i, Sheet.Columns("코드").Index).Value) <> "" Then Sheet.Cells(i, Sheet.Columns("총").Index).Value = ChongtoNo

                                                '약제 일경우
                                                If UCase(Trim(WSREC.Setup60)) = "J" Then
                                                    ' When Setup60 is "J", rows with a 명칭 also get the
                                                    ' total, even if their 코드 is blank.
                                                    If Trim(CellX(Sheet, i, "명칭").Value) <> "" Then
                                                        CellX(Sheet, i, "총").Value = ChongtoNo
                                                    End If
                                                End If

                                            Else
                                                Msg(myChk, MessageBoxButtons.OK, 1, "")
                                            End If

                                        Next

                                    Case GetCol("참고사항")

                                        ' Right-clicking 참고사항 only opens the 참고사항 menu at the
                                        ' cursor.
                                        ctms참고사항.Show(Cursor.Position)

                                    Case Else

                                        ' Setup191 "2" and "3" mark two modes, and any other value
                                        ' makes blnJinryo True. blnJinryo only matters for the
                                        ' surgery, dialysis-separator and ER items, and the
                                        ' surgery items also need PGNAME to be "진료실".
                                        Dim blnWait As Boolean = (WSREC.Setup191 = "2")
                                        Dim blnActing As Boolean = (WSREC.Setup191 = "3")
                                        Dim blnJinryo As Boolean = Not blnWait And Not blnActing

                                        ' The schedule date formatted as yyyyMMdd feeds both the
                                        ' batch licence check at 585 and MeonheoShow at 752.
                                        Dim str_Schedule = Format(Public_Main.Schedule, "yyyyMMdd")

                                        Select Case e.Column

                                            Case GetCol("명칭")

                                        End Select

                                        ' The 검체채취 items appear only for non-Hanbang rows with 항
                                        ' "01" and 목 "77" or "78". The item's text is rebuilt from
                                        ' GetText검체채취일자(no) on every right click.
                                        Dim blnShow = Not Hanbang AndAlso nox = "01" AndAlso (nos = "77" Or nos = "78")
                                        처방sep검체채취일자.Visible = blnShow
                                        처방검체채취일자등록.Visible = blnShow
                                        처방검체채취일자등록.Text = GetText검체채취일자(no) + " " + "등록"

                                        처방sep전일오더변경확인.Visible = (Public_Main.Weibgu = "1")
                                        처방전일오더변경확인.Visible = (Public_Main.Weibgu = "1")
                                        처방수술실입력.Visible = If(PGNAME = "진료실", blnJinryo, False)
                                        처방수술실or투석실입력취소.Visible = If(PGNAME = "진료실", blnJinryo, False)


                                        Select Case Trim(CurrentRecord.Weibgu)
                                            Case "1"
                                            Case Else
                                        End Select
                                        처방투석실입력.Visible = 투석오더사용여부
                                        처방투석실입력취소.Visible = 투석오더사용여부
                                        처방sep수술실입력.Visible = If(PGNAME = "진료실", blnJinryo, False)
                                        처방타상병진료_상해외인.Visible = If(Hanbang, False, True)

                                        처방sep처방코드전송.Visible = OrderLinkLib.Instance.Listeners.Count > 0
                                        처방코드전송.Visible = OrderLinkLib.Instance.Listeners.Count > 0
                                        처방경혈선택추가2.Visible = False

                                        ' 처방경혈선택추가2 is reset to hidden before this call, so it can
                                        ' only come back through the Hanbang acupoint branch at
                                        ' 762.
                                        Set경과기록에입력ContextMenuVisible()

                                        ' The three 재입원 items share one IsReIbwon result for
                                        ' CurrentRecord and _itemRecord.
                                        Dim IsIbwon재입원 = IsReIbwon(CurrentRecord, _itemRecord)

                                        처방sep재입원.Visible = IsIbwon재입원
                                        처방재입원등록.Visible = IsIbwon재입원
                                        처방재입원등록취소.Visible = IsIbwon재입원

                                        ' The AI items need the recommender's Use flag and a row
                                        ' whose 항 is "03" or "04".
                                        Dim myAi = _diseaseRecommander.Use AndAlso (nox = "03" OrElse nox = "04")
                                        처방sepAI.Visible = myAi
                                        처방AI상병추천.Visible = myAi

                                        ' When spread 0 is blocked, a reduced menu is built:
                                        ' editing, lookup and referral items are hidden, and only
                                        ' row deletion, licence change, repeat and discharge
                                        ' options are decided. The menu is shown and the handler
                                        ' returns at 631.
                                        If IsBlockedSpread(PrescriptionSpread, 0) Then

                                            처방모두지우기.Visible = False
                                            처방주요증상지정.Visible = False
                                            처방참고사항입력.Visible = False
                                            처방의뢰일자변경.Visible = False
                                            처방방사선판독입력.Visible = False
                                            처방sep1.Visible = False
                                            처방sep2.Visible = False
                                            처방sep4.Visible = False
                                            처방의약품정보조회.Visible = False
                                            처방코드처방내역.Visible = False
                                            처방코드과거내역.Visible = False

                                            ' The licence-change items appear in the blocked menu
                                            ' only when GetRow_MeonheoBatch finds at least one row
                                            ' for the schedule date.
                                            If GetRow_MeonheoBatch(str_Schedule).Count > 0 Then '면허나 전공의 일괄변경할 오더가 있으면
                                                처방sep3.Visible = True
                                                처방면허번호변경.Visible = True
                                            Else
                                                처방sep3.Visible = False
                                                처방면허번호변경.Visible = False
                                            End If

                                            처방줄지우기.Visible = True

                                            '퇴원약설정
                                            Select Case Trim(CurrentRecord.Weibgu)
                                                Case "1"

                                                    ' Setup53 and Ymd are compared as trimmed strings,
                                                    ' so order is decided character by character. The
                                                    ' repeat item needs this comparison to hold and
                                                    ' WeekChurbang to start with "Y", case-insensitive.
                                                    If UCase(Strings.Left(WSREC.WeekChurbang, 1)) = "Y" And Trim(WSREC.Setup53) <= Trim(CurrentRecord.Ymd) Then
                                                        처방반복방법선택.Visible = True
                                                    Else
                                                        처방반복방법선택.Visible = False
                                                    End If

                                                    처방sep4.Visible = True
                                                    처방퇴원약설정.Enabled = True
                                                    처방퇴원약설정취소.Enabled = True
                                                    처방퇴원약설정.Visible = True
                                                    처방퇴원약설정취소.Visible = True

                                                ' Outside Weibgu "1", the repeat item follows
                                                ' Setup115 being "Y" or "A", case-insensitive, and
                                                ' both discharge items are hidden.
                                                Case Else
                                                    처방반복방법선택.Visible = UCase(WSREC.Setup115) = "Y" OrElse UCase(WSREC.Setup115) = "A"    '원내의 반복처방실행을 선택한다.
                                                    처방퇴원약설정.Visible = False
                                                    처방퇴원약설정취소.Visible = False
                                            End Select

                                            ' Hanbang, or a program name starting with "병동등록",
                                            ' hides the ER items. Otherwise they are shown only
                                            ' when blnJinryo. If neither applies, they keep their
                                            ' state from the last click.
                                            If (Hanbang Or Strings.Left(PGNAME, 4) = "병동등록") Then
                                                처방sep5.Visible = False
                                                처방응급실입력.Visible = False
                                                처방응급실입력취소.Visible = False
                                            ElseIf blnJinryo Then
                                                처방sep5.Visible = True
                                                처방응급실입력.Visible = True
                                                처방응급실입력취소.Visible = True
                                            End If

                                            처방sep6.Visible = False
                                            처방경혈선택추가.Visible = False

                                            ' The blocked path shows the menu and leaves here, so
                                            ' none of the full-menu rules below apply to it.
                                            ctms처방메뉴.Show(Cursor.Position)
                                            Exit Sub

                                        Else

                                            처방모두지우기.Visible = True
                                            처방참고사항입력.Visible = True
                                            ' 처방주요증상지정 is offered only on rows with an empty code.
                                            If Trim(myCode) = "" Then
                                                처방주요증상지정.Visible = True
                                            Else
                                                처방주요증상지정.Visible = False
                                            End If


                                            Dim myG As String = Strings.Left(Sheet.Cells(e.Row, Sheet.Columns("G").Index).Value, 1)
                                            Dim myBuseo As String = Trim(Sheet.Cells(e.Row, GetCol("부서")).Value)

                                            Dim myYak = Trim(Sheet.Cells(e.Row, GetCol("약구")).Value)

                                            Dim myTwigu = Trim(Sheet.Cells(e.Row, GetCol("위탁구분")).Value)
                                            Dim myTwitakCode = Trim(Sheet.Cells(e.Row, GetCol("위탁코드")).Value)
                                            Dim myTwigiGwan = Trim(Sheet.Cells(e.Row, GetCol("위탁기관")).Value)

                                            ' 처방의뢰일자변경 needs all three 위탁 fields (type, code and
                                            ' institution) to be non-blank after trimming.
                                            If Trim(myTwigu) <> "" And Trim(myTwitakCode) <> "" And Trim(myTwigiGwan) <> "" Then
                                                처방의뢰일자변경.Visible = True
                                            Else
                                                처방의뢰일자변경.Visible = False
                                            End If

                                            ' 약구 is compared as a string. Example: "5" passes
                                            ' since "5" >= "3", but "10" fails because "1" sorts
                                            ' before "3".
                                            If (Trim(nox) = "03" Or Trim(nox) = "04") And Trim(myYak) >= "3" Then
                                                처방sep1.Visible = True
                                                처방의약품정보조회.Visible = True
                                            Else
                                                처방sep1.Visible = False
                                                처방의약품정보조회.Visible = False
                                            End If

                                            ' And binds tighter than Or. The item shows for G
                                            ' starting with M together with 부서 "05", or when 약구 is
                                            ' "1" and either 부서 is "05" or 항 is "10", "11" or
                                            ' "12".
                                            If UCase(myG) = "M" And Trim(myBuseo) = "05" Or ((Trim(myBuseo) = "05" Or Trim(nox) = "10" Or Trim(nox) = "11" Or Trim(nox) = "12") And Trim(myYak) = "1") Then
                                                처방방사선판독입력.Visible = True
                                            Else
                                                처방방사선판독입력.Visible = False
                                            End If

                                            '원내에서만 처방처방내역 나오게
                                            If Trim(CurrentRecord.Weibgu) = "1" Then
                                                처방sep1.Visible = True
                                                처방코드처방내역.Visible = True

                                                ' Same repeat rule as at 599. 처방sep1 set here is
                                                ' later overwritten by the code check at 690.
                                                If (UCase(Strings.Left(WSREC.WeekChurbang, 1)) = "Y" And Trim(WSREC.Setup53) <= Trim(CurrentRecord.Ymd)) Then
                                                    처방반복방법선택.Visible = True
                                                Else
                                                    처방반복방법선택.Visible = False
                                                End If

                                            Else
                                                처방sep1.Visible = False
                                                처방코드처방내역.Visible = False
                                                처방반복방법선택.Visible = UCase(WSREC.Setup115) = "Y" OrElse UCase(WSREC.Setup115) = "A" '원내의 반복처방실행을 선택한다.
                                            End If

                                            ' This is the last write to 처방sep1, so its final
                                            ' visibility depends only on whether the row has a
                                            ' code, whatever the earlier checks set.
                                            If Trim(myCode) = "" Then
                                                '코드가 없으면 처방내역과거내역 안나오게
                                                처방sep1.Visible = False
                                                처방코드과거내역.Visible = False
                                            Else
                                                처방sep1.Visible = True
                                                처방코드과거내역.Visible = True
                                            End If

                                            Dim myTwon As String = Trim(Sheet.Cells(e.Row, GetCol("퇴원약")).Value)
                                            ' Any 퇴원약 value other than "1" becomes "0". In Weibgu
                                            ' "1", exactly one of set and cancel is then enabled:
                                            ' cancel for "1", set otherwise.
                                            If myTwon <> "1" Then myTwon = "0"

                                            '원내에서만 퇴원약설정 나오게
                                            Select Case Trim(CurrentRecord.Weibgu)
                                                Case "1"
                                                    처방sep4.Visible = True
                                                    처방퇴원약설정.Visible = True
                                                    처방퇴원약설정취소.Visible = True

                                                    Select Case Trim(myTwon)
                                                        Case "1"
                                                            처방퇴원약설정.Enabled = False
                                                            처방퇴원약설정취소.Enabled = True
                                                        Case Else
                                                            처방퇴원약설정.Enabled = True
                                                            처방퇴원약설정취소.Enabled = False
                                                    End Select

                                                Case Else
                                                    처방sep4.Visible = False
                                                    처방퇴원약설정.Visible = False
                                                    처방퇴원약설정취소.Visible = False
                                            End Select

                                            ' Hanbang hides 처방sep4 even though the Weibgu "1" case
                                            ' above made it visible, because the later write wins.
                                            If Hanbang Then

                                                처방sep4.Visible = False
                                                처방sep5.Visible = False
                                                처방응급실입력.Visible = False
                                                처방응급실입력취소.Visible = False

                                            Else

                                                처방sep5.Visible = blnJinryo

                                                처방응급실입력.Visible = False
                                                처방응급실입력취소.Visible = False

                                                ' A program name ending in "병동등록" keeps both ER
                                                ' items hidden. Otherwise an ER value of "1" offers
                                                ' cancel and anything else offers input, both only
                                                ' when blnJinryo.
                                                If Strings.Right(PGNAME, 4) = "병동등록" Then
                                                Else
                                                    Dim myEr = Trim(Sheet.Cells(e.Row, GetCol("ER")).Value)
                                                    If myEr <> "1" Then myEr = "0"

                                                    Select Case Trim(myEr)
                                                        Case "1"
                                                            처방응급실입력취소.Visible = blnJinryo
                                                        Case Else
                                                            처방응급실입력.Visible = blnJinryo
                                                    End Select
                                                End If
                                            End If

                                            ' MeonheoShow receives the schedule date, 항, 목 and the
                                            ' first character of G to decide the licence-change
                                            ' items.
                                            If MeonheoShow(str_Schedule, nox, nos, myG) Then
                                                처방sep3.Visible = True
                                                처방면허번호변경.Visible = True
                                            Else
                                                처방sep3.Visible = False
                                                처방면허번호변경.Visible = False
                                            End If

                                            If Hanbang Then
                                                처방준용명칭등록.Visible = Is준용명칭가능(CurrentRecord.Yuhyung, nox, nos)
                                                ' For Hanbang rows with 항 "04" and 목 "11", "12" or
                                                ' "31", the acupoint items appear. The second item
                                                ' shows when GetHyulIndex is above 0, and its text
                                                ' counts from index + 1. Example: index 2 → "혈3부터".
                                                If nox = "04" AndAlso (nos = "11" Or nos = "12" Or nos = "31") Then
                                                    처방sep6.Visible = True
                                                    처방경혈선택추가.Visible = True

                                                    '혈1부터 입력 되어있으면 이후부터 입력 메뉴 보여주기
                                                    Dim selectedHyulIndex As Integer = GetHyulIndex()
                                                    처방경혈선택추가2.Visible = selectedHyulIndex > 0
                                                    처방경혈선택추가2.Text = $"경혈선택추가(혈{selectedHyulIndex + 1}부터 입력)"

                                                End If
                                                처방sep7.Visible = False
                                                처방가루약설정제외.Visible = False
                                                처방가루약설정제외취소.Visible = False

                                            Else
                                                처방준용명칭등록.Visible = False
                                                처방sep6.Visible = False
                                                처방경혈선택추가.Visible = False

                                                처방sep7.Visible = True
                                                처방가루약설정제외.Visible = True
                                                처방가루약설정제외취소.Visible = True
                                            End If

                                            ' The 부서 value is appended to "" before Trim so that
                                            ' an empty cell becomes an empty string.
                                            Dim myJxMok = Trim(Sheet.Cells(e.Row, Sheet.Columns("부서").Index).Value & "")

                                            ctms처방메뉴.Show(Cursor.Position)

                                        End If

                                End Select

                            End If

                        ' PRN and insulin sheets move the active cell first, then act according to
                        ' the program name: full handling for the three listed programs, and fixed
                        ' menus for "병동등록" and "처방일괄입력".
                        Case "PRN", "인슐린처방"

                            SetActiveCell_RClick(PrescriptionSpread, e)

                            Select Case PGNAME
                                Case "진료실", "처방등록", "수납등록"

                                    If e.ColumnHeader Then

                                        Select Case e.Column
                                            Case GetCol("일투")
                                                txtSpread.Text = ""
                                                txtSpread.Visible = True
                                                txtSpread.Tag = Sheet.Columns(e.Column).Tag

                                                txtSpread.Focus()
                                                ' Same header text box as at 314, but positioned
                                                ' with the active sheet index, and only for the 일투
                                                ' header.
                                                SprHeader_Ctrl(PrescriptionSpread, e.Column, txtSpread, PrescriptionSpread.ActiveSheetIndex, -1)
                                        End Select

                                    Else

                                        Dim no = Trim(Sheet.Cells(e.Row, GetCol("코드")).Value)
                                        Dim myMyung = Trim(Sheet.Cells(e.Row, GetCol("명칭")).Value)

                                        Select Case e.Column
                                            Case GetCol("용법")

                                                If Trim(no) = "" Then Exit Sub

                                                Dim myYongbup As String = Trim(Sheet.Cells(e.Row, GetCol("용법")).Value)
                                                Dim myChamgo As String = Trim(Sheet.Cells(e.Row, GetCol("참고사항")).Value)
                                                Dim HangCode As String = Trim(Sheet.Cells(e.Row, GetCol("항")).Value)
                                                Dim MokCode As String = Trim(Sheet.Cells(e.Row, GetCol("목")).Value)
                                                Dim myD As String = NumericV(Sheet.Cells(e.Row, Sheet.Columns("D").Index), 1D)

                                                Dim myStr As String

                                                With New clsComPublic
                                                    ' YongbupLoad gets "" for G and 부서, "*" for 예 and
                                                    ' Nothing for the time. Only the first two fields of
                                                    ' the result are used, and no LeaveRow follows.
                                                    myStr = .YongbupLoad(no, myMyung, "", myD, myYongbup, myChamgo, HangCode, MokCode, "*", "", Hanbang, Nothing)
                                                End With

                                                ' Nothing also matches "" here, so an empty result
                                                ' keeps the current 용법.
                                                If myStr = Nothing Then Exit Sub

                                                Dim strData() As String = Split(myStr, Chr(1))

                                                Sheet.Cells(e.Row, Sheet.Columns("용법").Index).Value = strData(0)

                                                Select Case strData.Length

                                                    Case 3

                                                        Sheet.Cells(e.Row, Sheet.Columns("용법").Index).Value = strData(0)
                                                        Sheet.Cells(e.Row, Sheet.Columns("참고사항").Index).Value = strData(1)

                                                End Select

                                                Dim myCode2 = Trim(Sheet.Cells(e.Row, GetCol("용법")).Value)
                                                ' MultiYongbupAdd receives Nothing and 0, so no time
                                                ' list or D count reaches other rows from this
                                                ' sheet.
                                                MultiYongbupAdd(PrescriptionSpread.ActiveSheet, GetCol("코드"), myCode2, GetCol("용법"), False, Nothing, 0)

                                            Case Else

                                                ' The date-delete item stays visible but is disabled
                                                ' when the 일자 text is blank once its dashes are
                                                ' removed.
                                                If Trim(Replace(Sheet.Cells(e.Row, GetCol("일자")).Text, "-", "")) = "" Then
                                                    PRN일자삭제.Enabled = False
                                                Else
                                                    PRN일자삭제.Enabled = True
                                                End If

                                                PRN일자삭제.Visible = True
                                                PRN삭제.Visible = True
                                                PRN처방으로전송.Visible = False
                                                PRN처방으로전송_간호.Visible = False

                                                Select Case e.Column

                                                    Case Sheet.Columns("일자").Index
                                                        ' A click in 일자 stores the row's 날짜 value in the
                                                        ' repeat item's Tag, and the item text switches to
                                                        ' "일자 코드반복". Any other column clears the Tag.
                                                        PRN코드반복.Tag = Trim(Sheet.Cells(e.Row, Sheet.Columns("날짜").Index).Value)
                                                    Case Else
                                                        PRN코드반복.Tag = ""
                                                End Select

                                                PRN코드반복.Text = If(PRN코드반복.Tag <> "", "일자 코드반복", "코드반복")

                                                PRN코드반복.Visible = True
                                                PRN종료일자변경.Visible = True

                                                ctmsPRN.Show(Cursor.Position)

                                        End Select

                                    End If

                                ' In "병동등록", the PRN menu offers only the two send items.
                                Case "병동등록"
                                    PRN일자삭제.Visible = False
                                    PRN삭제.Visible = False
                                    PRN처방으로전송.Visible = True
                                    PRN처방으로전송_간호.Visible = True
                                    PRN코드반복.Visible = False
                                    PRN종료일자변경.Visible = False

                                    ctmsPRN.Show(Cursor.Position)

                                ' In batch input, only delete is offered, and the menu and its
                                ' item are given fixed sizes with AutoSize off before showing.
                                Case "처방일괄입력"
                                    PRN일자삭제.Visible = False
                                    PRN삭제.Visible = True
                                    PRN처방으로전송.Visible = False
                                    PRN처방으로전송_간호.Visible = False
                                    PRN코드반복.Visible = False
                                    PRN종료일자변경.Visible = False

                                    ctmsPRN.AutoSize = False
                                    ctmsPRN.Size = New Size(120, 28)
                                    PRN삭제.AutoSize = False
                                    PRN삭제.Size = New Size(119, 24)

                                    ctmsPRN.Show(Cursor.Position)
                            End Select

                        ' In "병동등록", any right click on an Acting sheet that has rows opens the
                        ' header text box for the clicked column, cell or header alike.
                        Case "Acting"

                            If PGNAME = "병동등록" Then

                                If Sheet.RowCount > 0 Then

                                    txtSpread.Text = ""
                                    txtSpread.Visible = True
                                    txtSpread.Tag = Sheet.Columns(e.Column).Tag

                                    txtSpread.Focus()
                                    SprHeader_Ctrl(PrescriptionSpread, e.Column, txtSpread, PrescriptionSpread.ActiveSheetIndex, -1)

                                End If

                            End If

                        Case "Verbal Order"
                            ' The Verbal Order menu opens only when the sheet has rows.
                            If Sheet.RowCount > 0 Then
                                ctms버발오더.Show(Cursor.Position)
                            End If

                        Case "타과오더"

                            ' This branch does not call SetActiveCell_RClick, so it sets the
                            ' active cell itself before showing the menu. It runs only when not
                            ' Hanbang and the sheet has rows.
                            If Hanbang = False Then
                                If Sheet.RowCount > 0 Then
                                    Sheet.SetActiveCell(e.Row, e.Column)
                                    ctms타과오더.Show(Cursor.Position)
                                End If
                            End If

                    End Select
                End If

            End With

        End If

    End Sub
End Class
