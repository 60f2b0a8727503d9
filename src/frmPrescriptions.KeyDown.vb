' Handles key presses on the prescription spread, choosing its work from the active sheet's name,
' the key and the active column. On the "진료내역" sheet, Enter drives a per-row entry path. The 코드
' cell is resolved through mcCheck, ysCodeNameSeek and cbSpray, and the cursor then walks through
' G, 일투, D, 총 and 용법. Each of those steps checks its cell and re-applies the row through calls
' such as SprInput, guChange, DoublePresSpread and LeaveRow. The "PRN" and "인슐린처방" sheets have a
' shorter path that resolves the code through PRNMcCheck or PRNInput and moves between the date
' and dose columns. Most column positions are looked up by tag through a resolver bound to the
' active sheet, and the form-level flag YsChange decides whether leaving a column re-applies the
' row's values.
Option Strict Off
Option Explicit On

Imports cspModCommon
Imports cspModComSpread
Imports ComPublic.Prescription.Models
Imports cspCalculateStructure.clsCalculateStructure

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver, IHCheop

    ''' <summary>
    ''' Processes one key event. e is late-bound under Option Strict Off, and only its KeyCode is
    ''' read. When EventOut is True, Delete, Insert, F5 and F9 are ignored, while Enter and other
    ''' keys still run. Each branch works on the active cell at the moment of the call, and most of
    ''' them end by moving the active cell, so the next Enter press continues from wherever this
    ''' call left the cursor.
    ''' </summary>
    Private Sub KeyDownEvent(e As Object, Optional EventOut As Boolean = False)
        Dim i As Integer
        Dim j As Integer
        Dim ss As String
        Dim Comment As String
        Dim ChartNo As String
        Dim Schedule As String
        Dim YiJa As String
        ' KeepIo is never assigned in this method, so oneDelete receives its default value of 0.
        Dim KeepIo As Integer
        ' Holds the row's Auto cell value. A value above zero selects guChange over SprInput in
        ' the G branch and enables the chuna submission check and the order-day check in the 총
        ' branch.
        Dim Automatic As Double

        ' Col_ turns a column tag into its index on the active sheet through the resolver's
        ' GetColumnIndex, so the branches below depend on the tags being present rather than on
        ' fixed positions.
        Dim AH As New SheetColumnTagResolver()
        AH.Sheet = PrescriptionSpread.ActiveSheet
        Dim Col_ As New TagStrFunc(Of String, Integer)(AddressOf AH.GetColumnIndex)

        ' An empty sheet has no active row to read, so nothing is done.
        If AH.Sheet.RowCount = 0 Then Exit Sub

        With AH.Sheet
            ' Only these four keys are suppressed by EventOut; Enter is always processed.
            If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Insert Or e.KeyCode = Keys.F5 Or e.KeyCode = Keys.F9 Then
                If EventOut = True Then
                    Exit Sub
                End If
            End If
            ' i and j are captured once. Later SetActiveCell calls do not change them, so each
            ' branch keeps working on the row and column where the key was pressed.
            i = .ActiveRowIndex
            j = .ActiveColumnIndex
            ' The sheet name chooses between the main 진료내역 path and the PRN/인슐린처방 path; any other
            ' sheet name falls through with no action.
            Dim normalOrPrn = PrescriptionSpread.ActiveSheet.SheetName

            If normalOrPrn = "진료내역" Then
                ' AndAlso binds tighter than Or, so key code 190 counts only in the 코드 column,
                ' while key code 110 counts in any column. Either one switches the spread to
                ' Hangul input, but only when the active cell is still empty.
                If (j = Col_.Invoke("코드") AndAlso e.KeyCode = 190) Or e.KeyCode = 110 Then
                    If Trim(.Cells(i, j).Value) = "" Then
                        PrescriptionSpread.ImeMode = System.Windows.Forms.ImeMode.Hangul
                        modCommon.HanOn(PrescriptionSpread)
                    End If
                End If

                ' On the main sheet, Delete and Insert edit rows, Enter walks through the row's
                ' columns, F5 hands focus to the disease-code panel and F9 runs a name lookup.
                Select Case e.KeyCode
                    Case System.Windows.Forms.Keys.Delete
                        ' Deleting needs the current user's aDelete flag to be exactly "1" after
                        ' trimming. Any other value, including an empty one, shows a message and
                        ' stops.
                        If Trim(_currentUser.aDelete) <> "1" Then
                            MsgBox(_currentUser.Name + "님은 `삭제`권한이 없습니다.!!" + vbCrLf + vbCrLf + "권한관리자에게 문의하세요.!!")
                            Exit Sub
                        End If

                        ' Rows are deleted only when Delete is pressed in the 코드 column. A
                        ' selected block is removed as a whole through MultiBlockDelete; otherwise
                        ' only the active row is removed, through oneDelete.
                        If j <> Col_.Invoke("코드") Then
                            Exit Sub
                        Else
                            If IsBlockedSpread(PrescriptionSpread, 0) Then
                                MultiBlockDelete(False)
                            Else
                                Call oneDelete(i, False, KeepIo)
                            End If
                        End If
                    Case System.Windows.Forms.Keys.Insert
                        ' Insert adds one empty row at the active index, which pushes the current
                        ' row down.
                        .AddRows(i, 1)
                    Case System.Windows.Forms.Keys.Return
                        PrescriptionSpread.Focus()
                        PrescriptionSpread.Refresh()
                        ChartNo = Trim(CurrentRecord.Chart)
                        ' The chart number is required for every program except the one named
                        ' "처방일괄입력".
                        If PGNAME <> "처방일괄입력" Then
                            If Trim(ChartNo) = "" Then
                                Msg("차트번호를 확인하세요.!!", MessageBoxButtons.OK, 1, "")
                                Exit Sub
                            End If
                        End If
                        ' Schedule is the main form's schedule date as eight-digit yyyyMMdd text,
                        ' and it is passed to the code lookups below.
                        Schedule = Format(Public_Main.Schedule, "yyyyMMdd")
                        '엔터키이벤트
                        Select Case j
                            Case Col_.Invoke("코드")
                                ' The code cell goes through GetStrNew before trimming. The
                                ' special entries (empty, ".", "+" and "*1" to "*6") are handled
                                ' before any code lookup.
                                Comment = Trim(GetStrNew(.Cells(i, j).Value, 0))

                                If Trim(Comment) = "" Then
                                    ' With an empty code, Setup60 = "Y" leaves the cursor where it
                                    ' is. Otherwise Setup55 chooses Hangul or non-Hangul input,
                                    ' and the cursor steps one column right.
                                    If UCase(Trim(WSREC.Setup60)) = "Y" Then
                                        Exit Sub
                                    ElseIf UCase(Trim(WSREC.Setup55)) = "Y" Then
                                        modCommon.HanOn(PrescriptionSpread)
                                    Else
                                        modCommon.HanOff(PrescriptionSpread)
                                    End If
                                    .SetActiveCell(i, j + 1)
                                    Exit Sub
                                ElseIf Trim(Comment) = "." Then
                                    ' A lone "." or "+" is a command, not a code. The cell is
                                    ' cleared before the main form's save or re-save routine is
                                    ' called, so the command text is not left in the row.
                                    .Cells(i, j).Value = ""
                                    Public_Main.saveClicked()
                                    Exit Sub
                                ElseIf Trim(Comment) = "+" Then
                                    .Cells(i, j).Value = ""
                                    Public_Main.reSaveClicked()
                                    Exit Sub
                                End If
                                '전체반복입력
                                ss = ""
                                ' A two-character entry of "*" plus a digit from 1 to 6 only
                                ' labels the row. The 명칭 cell gets a repeat label chosen by
                                ' Hanbang, and the cursor goes to 총, where Enter runs HisRepeat
                                ' with the same "*n" code. Example: "*3" with Hanbang False writes
                                ' "내복+주사 반복", while "*6" writes "전체 반복" in either mode.
                                If Strings.Left(Trim(Comment), 1) = "*" And Len(Trim(Comment)) = 2 And Mid(Comment, 2, 1) >= "1" And Mid(Comment, 2, 1) <= "6" Then
                                    Select Case Mid(Trim(Comment), 2, 1)
                                        Case "1"
                                            ss = IIf(Hanbang = True, "투약 반복", "내복 반복")
                                        Case "2"
                                            ss = IIf(Hanbang = True, "시술 반복", "주사 반복")
                                        Case "3"
                                            ss = IIf(Hanbang = True, "투약+시술 반복", "내복+주사 반복")
                                        Case "4"
                                            ss = IIf(Hanbang = True, "전체 반복", "PT 반복")
                                        Case "5"
                                            ss = IIf(Hanbang = True, "전체 반복", "PT+주사 반복")
                                        Case Else
                                            ss = "전체 반복"
                                    End Select
                                    .SetActiveCell(i, Col_.Invoke("총"))
                                    .Cells(i, Col_.Invoke("명칭")).Value = ss
                                    Exit Sub
                                End If

                                ' Rows whose code cell has the back color (255, 224, 192) skip the
                                ' lookup and only move the cursor. All other rows are checked with
                                ' mcCheck first.
                                If .Cells(i, Col_.Invoke("코드")).BackColor <> Color.FromArgb(255, 224, 192) Then
                                    Dim mcResult As Boolean = mcCheck(Comment, i, Schedule, 0, False, 0)
                                    ' The full lookup runs only when mcCheck returns False and
                                    ' YsChange is True. If mcCheck succeeds or the cell was not
                                    ' edited, the cursor simply moves to 총.
                                    If mcResult = False And YsChange = True Then
                                        ' A leading "." searches by name through ysCodeNameSeek on
                                        ' the rest of the text. A False result clears the code
                                        ' cell. Comment is then checked again, and an empty value
                                        ' also ends the step.
                                        If Strings.Left(Comment, 1) = "." Then
                                            '상병코드찾기
                                            If ysCodeNameSeek(Mid(Comment, 2), Schedule, 0, i, Col_.Invoke("코드"), Comment) = False Then
                                                .Cells(i, Col_.Invoke("코드")).Value = ""
                                                Exit Sub
                                            ElseIf Trim(Comment) = "" Then
                                                Exit Sub
                                            End If
                                        Else
                                            ' Without the "." prefix, the code is taken straight
                                            ' from the cell and cut to at most 20 characters.
                                            Comment = Strings.Left(.Cells(i, Col_.Invoke("코드")).Value, 20)
                                        End If

                                        If IsNumeric(Comment) Then
                                            Comment = NumFormat(Comment) '숫자이면 앞에'0'을 채워준다.
                                        Else
                                            ' Non-numeric codes are compared in upper case, so
                                            ' "abc" and "ABC" resolve to the same code.
                                            Comment = UCase(Trim(Comment))
                                        End If
                                        '중복체크
                                        If ysExistCheck(Comment, i) Then
                                            ' When ysExistCheck reports the code, the normalized
                                            ' code is written back and the cursor jumps to 총
                                            ' without calling cbSpray.
                                            .Cells(i, Col_.Invoke("코드")).Value = Comment
                                            .SetActiveCell(i, Col_.Invoke("총"))
                                            Exit Sub
                                        End If
                                        ' For Weibgu "2", a code that YsRepository.IsJichamExists
                                        ' accepts is rejected by removing row i and adding it
                                        ' back, which leaves an empty row at the same index.
                                        If CurrentRecord.Weibgu = "2" AndAlso YsRepository.IsJichamExists(Comment) Then
                                            .RemoveRows(i, 1)
                                            .AddRows(i, 1)
                                            Exit Sub
                                        End If

                                        'Code Input Check

                                        Dim Code As Object
                                        ' cbSpray returns empty text when the code was accepted.
                                        ' Any other text is a message to show, and "N" means a
                                        ' rejection with no message. Example: a return of "N"
                                        ' clears the code cell silently and keeps the cursor in
                                        ' 코드.
                                        Code = cbSpray(Comment, 2, i) '1998.08.10일 등록변경
                                        If Trim(Code) = "" Then
                                            ' On success, LeaveRow is called for the row and the
                                            ' cursor moves to 일투 for the daily dose.
                                            Call LeaveRow(CurrentRecord, False, False)
                                            .SetActiveCell(i, Col_.Invoke("일투"))

                                            Dim hang = Trim(.Cells(i, .Columns("항").Index).Value)
                                            Dim mok = Trim(.Cells(i, .Columns("목").Index).Value)
                                            Dim yakgu = Trim(.Cells(i, Col_.Invoke("약구")).Value)
                                            ' For non-Hanbang rows with 항 "05", 목 "16" and 약구 "1",
                                            ' 의뢰종류 is called with 마취전문의 before leaving. Both paths
                                            ' exit here.
                                            If (Not Hanbang And hang = "05" And mok = "16" And yakgu = "1") Then
                                                의뢰종류(마취전문의, Nothing)
                                                Exit Sub
                                            End If
                                            Exit Sub

                                        Else
                                            ' When the setting 진료실_처방내역에서상병입력불가 is False, a failed
                                            ' code is also tried as a disease code through
                                            ' SkCheck. A match hands focus to frmSkCodes and
                                            ' clears the prescription cell.
                                            If SettingsBool.진료실_처방내역에서상병입력불가 = False Then
                                                If SkCheck(Comment) Then
                                                    Call LeaveRow(CurrentRecord, False, False)
                                                    Me.frmSkCodes.LastFocus()
                                                    .Cells(i, Col_.Invoke("코드")).Value = ""
                                                    .SetActiveCell(i, Col_.Invoke("코드"))
                                                    Exit Sub
                                                Else
                                                    If Trim(Code) <> "" And Trim(Code) <> "N" Then
                                                        Msg(Code, MessageBoxButtons.OK, 1, "")
                                                    End If
                                                    .Cells(i, Col_.Invoke("코드")).Value = ""
                                                    .SetActiveCell(i, Col_.Invoke("코드"))
                                                    Exit Sub
                                                End If
                                            Else
                                                ' With that setting on, a failed code is never tried
                                                ' as a disease code. The returned message is shown
                                                ' unless it is "N", the cell is cleared, and the
                                                ' user re-enters the code.
                                                If Trim(Code) <> "" And Trim(Code) <> "N" Then
                                                    Msg(Code, MessageBoxButtons.OK, 1, "")
                                                End If
                                                .Cells(i, Col_.Invoke("코드")).Value = ""
                                                .SetActiveCell(i, Col_.Invoke("코드"))
                                                Exit Sub
                                            End If
                                        End If
                                    Else
                                        If mcResult Then
                                            .SetActiveCell(i, Col_.Invoke("총"))
                                        Else
                                            .SetActiveCell(i, Col_.Invoke("총"))
                                        End If
                                    End If
                                ElseIf UCase(Trim(.Cells(i, Col_.Invoke("G")).Value)) = "M" Then '처리사항콤보 고정
                                    .SetActiveCell(i, Col_.Invoke("총"))
                                Else
                                    .SetActiveCell(i, Col_.Invoke("일투"))
                                End If
                                ' On the paths that reach this point, clearing YsChange marks the
                                ' edit as handled, so a following Enter in another column does not
                                ' re-apply the row.
                                YsChange = False
                            Case Col_.Invoke("명칭")
                                ' A row with a name but no code is a free-text line. It is
                                ' numbered through spreadSeqSet, and the cursor moves to the next
                                ' row's 코드. A row that has a code sends the cursor on to G
                                ' instead.
                                If Trim(Trim(.Cells(i, Col_.Invoke("코드")).Value)) = "" Then
                                    Comment = Trim(.Cells(i, Col_.Invoke("명칭")).Value)

                                    modCommon.HanOff(CType(PrescriptionSpread, Control))
                                    If Trim(Comment) = "" Then
                                        .SetActiveCell(i, Col_.Invoke("코드"))
                                        Exit Sub
                                    End If
                                    '심사순번부여
                                    spreadSeqSet(PrescriptionSpread.Sheets("진료내역"), i, Schedule, 0) '심사순번 부여
                                    ' The sheet grows by one row when the active row is the last,
                                    ' so the next row exists before SetActiveCell moves to it.
                                    ' Example: with 10 rows and i = 9, the test 10 >= 10 holds, so
                                    ' row 10 is added before the cursor moves there.
                                    If i + 1 >= AH.Sheet.RowCount Then
                                        AH.Sheet.RowCount += 1
                                    End If
                                    .SetActiveCell(i + 1, Col_.Invoke("코드"))
                                    PrescriptionSpread.Focus()
                                Else
                                    .SetActiveCell(i, Col_.Invoke("G"))
                                End If
                            Case Col_.Invoke("G")
                                ' A changed G value re-applies the whole row. YsChange is cleared
                                ' first, and the code is normalized through NumFormat; an empty
                                ' result exits without moving the cursor.
                                If YsChange = True Then
                                    Dim YsCode As String
                                    Dim GBn As String
                                    Dim yeWe As String
                                    Dim iluto As Double
                                    Dim haesu As Integer
                                    Dim chongto As Integer
                                    Dim yongbup As String

                                    Dim gSmok As String
                                    Dim Dup As Integer

                                    Dim oBasis As String
                                    Dim oSeCode As String
                                    Dim oChim As String

                                    Dim oHyul1 As String
                                    Dim oHyul2 As String
                                    Dim oHyul3 As String
                                    Dim Ipsas As String


                                    YsChange = False
                                    YsCode = NumFormat(.Cells(i, Col_.Invoke("코드")).Value)
                                    If YsCode = "" Then
                                        Exit Sub
                                    Else
                                        ' A blank G value defaults to "0", as a blank oGu does
                                        ' below, so the later test GBn <> oGu treats blank and "0"
                                        ' as equal.
                                        GBn = Trim(.Cells(i, Col_.Invoke("G")).Value)
                                        If GBn = "" Then GBn = "0"
                                        yeWe = Trim(.Cells(i, Col_.Invoke("예")).Value)
                                        iluto = NumericV(.Cells(i, Col_.Invoke("일투")), 0) '단위
                                        haesu = NumericV(.Cells(i, Col_.Invoke("D")), 0)
                                        chongto = NumericV(.Cells(i, Col_.Invoke("총")), 0)
                                        yongbup = Trim(.Cells(i, Col_.Invoke("용법")).Value)
                                        ' The 검 checkbox becomes "Y" when it is checked and empty
                                        ' text otherwise.
                                        gSmok = IIf(.Cells(i, Col_.Invoke("검")).Value = True, "Y", "")

                                        Ipsas = Trim(.Cells(i, Col_.Invoke("I/II")).Value)

                                        Dup = NumericV(.Cells(i, Col_.Invoke("Dup")), 0)
                                        Automatic = NumericV(.Cells(i, Col_.Invoke("Auto")), 0)

                                        oBasis = ""
                                        oSeCode = ""
                                        oChim = ""

                                        oHyul1 = ""
                                        oHyul2 = ""
                                        oHyul3 = ""

                                        Dim HangBk As String
                                        Dim RhangBk As String
                                        HangBk = Trim(.Cells(i, .Columns("항").Index).Value)
                                        RhangBk = Trim(.Cells(i, .Columns("목").Index).Value)
                                        Dim oGu As String
                                        ' oGu is cut to its first character before it is compared
                                        ' with GBn.
                                        oGu = Strings.Left(.Cells(i, .Columns("oGu").Index).Value, 1)
                                        If Trim(oGu) = "" Then oGu = "0"

                                        '가감
                                        If Hanbang Then
                                            ' For Hanbang rows, the first character of the 가감 cell
                                            ' feeds both basis and chim. Each of the three 혈 cells
                                            ' is read through Get_Hyul with "|" as the separator.
                                            oBasis = Strings.Left(.Cells(i, Col_.Invoke("가감")).Value, 1)
                                            oSeCode = Trim(.Cells(i, Col_.Invoke("가감코드")).Value)
                                            oChim = Strings.Left(.Cells(i, Col_.Invoke("가감")).Value, 1)
                                            Get_Hyul(Trim(.Cells(i, Col_.Invoke("혈1")).Value), "", oHyul1, "|")
                                            Get_Hyul(Trim(.Cells(i, Col_.Invoke("혈2")).Value), "", oHyul2, "|")
                                            Get_Hyul(Trim(.Cells(i, Col_.Invoke("혈3")).Value), "", oHyul3, "|")

                                            ' And binds tighter than Or, and Hanbang is already
                                            ' True inside this block, so the test passes whenever
                                            ' PGNAME is any of the three listed programs.
                                            If Hanbang = True And PGNAME = "한방진료실" Or PGNAME = "한방수납등록" Or PGNAME = "병동등록" Then
                                                ' The chuna check applies only when all of these
                                                ' hold: UseChuna is "Y" and the 한방추나요법 link flag is
                                                ' set; the workstation is Hanbang and Yuhyung is
                                                ' "04", "05" or "07"; the visit date is on or after
                                                ' a fixed cutoff (yyyyMMdd strings compare in date
                                                ' order); 항 is "04" with 목 "53" or "54"; both Auto
                                                ' values are positive; oGu is below "1"; and G
                                                ' differs from oGu.
                                                If UCase(WSREC.UseChuna) = "Y" AndAlso BaseListData.연동관련.한방추나요법 AndAlso
                                                     wsRec.HanbangYn = True And
                                                        (Trim(CurrentRecord.Yuhyung) = "04" Or Trim(CurrentRecord.Yuhyung) = "05" Or Trim(CurrentRecord.Yuhyung) = "07") And
                                                           Trim(CurrentRecord.Ymd) >= "20190408" And Trim(HangBk) = "04" And
                                                              (Trim(RhangBk) = "53" Or Trim(RhangBk) = "54") And
                                                                 CurrentRecord.Auto > 0 And Automatic > 0 And Trim(oGu) < "1" And
                                                                    Trim(GBn) <> Trim(oGu) Then
                                                    ' If ChunalistRepository.IsSubmit reports the item
                                                    ' as already submitted, a message blocks the change.
                                                    ' The G cell is put back to oGu before exiting, so
                                                    ' the row keeps its previous value.
                                                    If ChunalistRepository.IsSubmit(CurrentRecord.Auto, Automatic, CurrentRecord.Saup, CurrentRecord.Ymd) Then
                                                        Msg("심평원에 제출된 추나요법이 존재합니다.!!" + vbCrLf + vbCrLf + "변경할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                                                        .Cells(i, .Columns("G").Index).Value = oGu
                                                        Exit Sub
                                                    End If

                                                End If
                                            End If

                                        End If '한방인경우
                                        '가감
                                        If Automatic > 0 Then
                                            ' Rows with a positive Auto value are updated in place
                                            ' through guChange with the new G value. Other rows
                                            ' are rebuilt through SprInput, using every field read
                                            ' above with reRead set.
                                            guChange(YsCode, i, GBn, iluto, chongto, Ipsas)
                                        Else
                                            SprInput(New SprInputDto() With {.ysCode = YsCode, .row = i, .orderChk = "N", .chongto = chongto, .ilto = iluto, .haesu = haesu, .yongbup = yongbup, .yewe = yeWe, .gu = GBn, .reRead = True, .gsChk = gSmok, .dup = Dup, .jyAuto = Automatic, .basis = oBasis, .seCode = oSeCode, .chim = oChim, .hyul1 = oHyul1, .hyul2 = oHyul2, .hyul3 = oHyul3})
                                        End If
                                        ' LeaveRow follows either path, as it does after the other
                                        ' re-apply steps in this method.
                                        Call LeaveRow(CurrentRecord, False, False)
                                    End If
                                End If
                                ' The cursor reaches 일투 whether or not G changed.
                                .SetActiveCell(i, Col_.Invoke("일투"))
                            Case Col_.Invoke("예")
                                ' A changed 예 value re-applies the row through DoublePresSpread(i)
                                ' and then LeaveRow, the same pair the 일투 branch uses.
                                If YsChange = True Then
                                    YsChange = False
                                    DoublePresSpread(i)
                                    Call LeaveRow(CurrentRecord, False, False)
                                End If
                                ' For Weibgu "2", a non-empty 예 value is shown in red; every other
                                ' case sets the text back to black. IIf evaluates both colors
                                ' before choosing.
                                .Cells(i, Col_.Invoke("예")).ForeColor = IIf(CurrentRecord.Weibgu = "2" And Trim(.Cells(i, Col_.Invoke("예")).Value) <> "", Color.Red, Color.Black)
                                .SetActiveCell(i, Col_.Invoke("일투"))
                            Case Col_.Invoke("일투")
                                YiJa = Trim(.Cells(i, Col_.Invoke("G")).Value)
                                ' A G value of "M" skips dose validation and jumps to 총.
                                If YiJa = "M" Then
                                    .SetActiveCell(i, Col_.Invoke("총"))
                                Else
                                    '일투자리수 최대3
                                    Dim iluto As Double, iluto1 As Single
                                    iluto = NumericV(.Cells(i, Col_.Invoke("일투")), 0)
                                    ' A dose of 1000 or more needs a Yes to continue, and a Yes
                                    ' skips the rounding below. A dose of zero or less is rejected
                                    ' and the cursor stays in 일투.
                                    If iluto >= 1000 Then
                                        If Msg("일투여량이 너무 큽니다.!!" & vbCrLf & "그래도 계속하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Exit Sub
                                    ElseIf iluto <= 0 Then
                                        Msg("일투여량 입력이 잘못되었습니다.!!!", MessageBoxButtons.OK, 1, "")
                                        Exit Sub
                                    Else
                                        ' Rounding precision depends on the visit date compared
                                        ' with a fixed cutoff. On or after the cutoff, the dose
                                        ' keeps four decimals and must round to at least 0.0001;
                                        ' before it, two decimals and at least 0.01. Example:
                                        ' 0.123456 on or after the cutoff is stored as 0.1235,
                                        ' while 0.00004 rounds to 0 and is rejected.
                                        iluto1 = Round(iluto, 4, False, "")
                                        If iluto1 < 0.0001 And Trim(CurrentRecord.Ymd) >= "20110901" Then
                                            Msg("일투여량 입력을 확인하세요.!!!" + vbCrLf + "일투여량은 소숫점다섯째자리에서 반올림합니다.!!", MessageBoxButtons.OK, 1, "")
                                            Exit Sub
                                        End If
                                        iluto1 = Round(iluto, 2, False, "")
                                        If iluto1 < 0.01 And Trim(CurrentRecord.Ymd) < "20110901" Then
                                            Msg("일투여량 입력을 확인하세요.!!!" + vbCrLf + "일투여량은 소숫점셋째자리에서 반올림합니다.!!", MessageBoxButtons.OK, 1, "")
                                            Exit Sub
                                        End If
                                        ' The rounded value replaces the typed one, so later steps
                                        ' read the normalized dose.
                                        .Cells(i, Col_.Invoke("일투")).Value = IIf(Trim(CurrentRecord.Ymd) < "20110901", Round(iluto, 2, False, ""), Round(iluto, 4, False, ""))
                                    End If
                                    If YsChange = True Then
                                        YsChange = False
                                        DoublePresSpread(i)
                                        Call LeaveRow(CurrentRecord, False, False)
                                    End If
                                    ' LeaveRowEvent runs here whether or not the row was
                                    ' re-applied.
                                    LeaveRowEvent(PrescriptionSpread, PrescriptionSpread.ActiveSheet.SheetName)
                                    ' For Weibgu "1" with both Setup94 and Setup134 off, Enter
                                    ' after the dose finishes the row and moves to the next row's
                                    ' 코드. Otherwise a 약구 value above "2" (a string comparison)
                                    ' sends the cursor to D, and the rest go to 총.
                                    If Trim(CurrentRecord.Weibgu) = "1" And UCase(WSREC.Setup94) <> "Y" And UCase(WSREC.Setup134) <> "Y" Then
                                        If i + 1 >= AH.Sheet.RowCount Then
                                            AH.Sheet.RowCount += 1
                                        End If
                                        .SetActiveCell(i + 1, Col_.Invoke("코드"))
                                        Exit Sub
                                    Else
                                        If Trim(.Cells(i, Col_.Invoke("약구")).Value) > "2" Then
                                            .SetActiveCell(i, Col_.Invoke("D"))
                                        Else
                                            .SetActiveCell(i, Col_.Invoke("총"))
                                        End If

                                    End If
                                End If
                            Case Col_.Invoke("D")
                                Dim Hang As String
                                Dim ilbaeGu As String
                                Hang = Trim(.Cells(i, Col_.Invoke("항")).Value)
                                ilbaeGu = Trim(.Cells(i, Col_.Invoke("목")).Value)
                                ' Only rows with 항 "03", 목 "10" and a numeric D value update the
                                ' main form's SHAESU. Other rows just move on to 총.
                                If IsNumeric(.Cells(i, Col_.Invoke("D")).Value) And Trim(Hang) = "03" And Trim(ilbaeGu) = "10" Then
                                    If YsChange = True Then
                                        YsChange = False
                                        DoublePresSpread(i)
                                    End If
                                    Public_Main.SHAESU = CInt(.Cells(i, Col_.Invoke("D")).Value)
                                End If
                                LeaveRowEvent(PrescriptionSpread, PrescriptionSpread.ActiveSheet.SheetName)
                                .SetActiveCell(i, Col_.Invoke("총"))
                            Case Col_.Invoke("총")
                                Dim yscode As String
                                Dim MediName As String
                                Dim GbNo As String
                                Dim yeZei As String
                                Dim chongto As Integer
                                Dim yongbup As String

                                Dim Ymd As String
                                Dim CodeAdd As String
                                ' Every read here is a trimmed cell value. yongbup holds the G
                                ' cell and Ymd holds the 약구 cell, so the later "M" and >= "3"
                                ' tests apply to those columns.
                                yscode = Trim(.Cells(i, Col_.Invoke("코드")).Value)
                                MediName = Trim(.Cells(i, Col_.Invoke("명칭")).Value)
                                GbNo = Trim(.Cells(i, Col_.Invoke("약구")).Value)
                                yeZei = Trim(.Cells(i, Col_.Invoke("전산코드")).Value)
                                chongto = NumericV(.Cells(i, Col_.Invoke("총")), 0)
                                yongbup = Trim(.Cells(i, Col_.Invoke("G")).Value)

                                Ymd = Trim(.Cells(i, .Columns("약구").Index).Value)
                                CodeAdd = Trim(.Cells(i, .Columns("성분코드").Index).Value)
                                If Trim(yscode) <> "" Then
                                    Dim Repeat1 As String

                                    Repeat1 = yscode
                                    ' ErrDate is the eight characters that follow "*" and one more
                                    ' character. Example: "*1" followed by eight digits gives
                                    ' those digits, which Format turns into dddd-dd-dd before
                                    ' IsDate checks them. A plain "*1" to "*6" gives an empty
                                    ' ErrDate.
                                    Dim ErrDate As String = Mid(Repeat1, 3, 8)

                                    If Trim(Repeat1) = "*1" Or Trim(Repeat1) = "*2" _
                                            Or Trim(Repeat1) = "*3" Or Trim(Repeat1) = "*4" _
                                                    Or Trim(Repeat1) = "*5" Or Trim(Repeat1) = "*6" Or _
                                                       ((Strings.Left(Repeat1, 1) = "*") And IsDate(Format(Val(ErrDate), "0000-00-00"))) Then
                                        ' A total of 0 is treated as 1 for the repeat. When
                                        ' HisRepeat finds nothing, the placeholder row is removed;
                                        ' otherwise YsChange is cleared and LeaveRow is called.
                                        ' Focus returns through LastFocus in both cases.
                                        If chongto = 0 Then chongto = 1
                                        If HisRepeat(Repeat1, chongto, ErrDate) = False Then
                                            Msg("반복할 자료가 없습니다.!!!", MessageBoxButtons.OK, 1, "")
                                            .RemoveRows(i, 1)
                                        Else
                                            YsChange = False
                                            Call LeaveRow(CurrentRecord, False, False)
                                        End If
                                        Call LastFocus(Nothing, False)
                                        Exit Sub
                                    End If
                                    ' A G value of "M" sends the cursor to 용법 before any check
                                    ' that depends on the total.
                                    If UCase(yongbup) = "M" Then '처리사항콤보 고정
                                        .SetActiveCell(i, Col_.Invoke("용법"))
                                        Exit Sub
                                    End If

                                    Dim Ord_Seq As Integer
                                    Dim kHang As String
                                    Dim kRhang As String
                                    Dim nalja As String
                                    Dim bld_chongto As Integer
                                    Ord_Seq = NumericV(.Cells(i, Col_.Invoke("순번")), 0)
                                    kHang = Trim(.Cells(i, Col_.Invoke("항")).Value)
                                    kRhang = Trim(.Cells(i, Col_.Invoke("목")).Value)
                                    Automatic = NumericV(.Cells(i, Col_.Invoke("Auto")), 0)
                                    ' Removing the dashes lets the order day compare directly with
                                    ' the yyyyMMdd visit date below.
                                    nalja = Replace(Trim(.Cells(i, Col_.Invoke("OrderDay")).Value), "-", "") '처방일자
                                    bld_chongto = NumericV(.Cells(i, Col_.Invoke("OrderChongto")), 0) '혈액처방 총투량

                                    ' This check applies with Setup153 on, Weibgu "1", a positive
                                    ' Auto, an OrderDay present and a total above 1. A row whose
                                    ' order day differs from the visit date is not processed here;
                                    ' AutoItX sends a Right key, so the spread moves the cursor
                                    ' itself.
                                    If UCase(WSREC.Setup153) = "Y" And (Trim(CurrentRecord.Weibgu) = "1") And Automatic > 0 And Trim(nalja) <> "" And chongto > 1 Then
                                        If Trim(CurrentRecord.Ymd) <> Trim(nalja) Then
                                            AutoIt.AutoItX.Send("{RIGHT}", 0)
                                            Exit Sub
                                        End If
                                    End If

                                    ' For 항 "03" with 목 "10", a positive total is copied to the
                                    ' main form's SCHONGTO.
                                    If chongto > 0 And Trim(kHang) = "03" And Trim(kRhang) = "10" Then
                                        Public_Main.SCHONGTO = chongto
                                    End If

                                    If YsChange = True Then
                                        YsChange = False
                                        ' This applies when the total changed and the row has
                                        ' Weibgu "2", a visit date on or after the cutoff, G below
                                        ' "1", 항 "03" with 목 "10" and a total above 30. Such a row
                                        ' gets the JT014 note through ChamgoAdd, provided
                                        ' mediListSeek returns "1" for the 전산코드 value.
                                        If Trim(CurrentRecord.Weibgu) = "2" And Trim(CurrentRecord.Ymd) >= "20110901" And Trim(yongbup) < "1" And Trim(kHang) = "03" And Trim(kRhang) = "10" And chongto > 30 Then
                                            If mediListSeek("0", yeZei, CurrentRecord.Ymd) = "1" Then
                                                ChamgoAdd(i, yscode, MediName, "JT014", Ord_Seq, "")
                                            End If
                                        End If
                                        ' A second check passes the total and the 성분코드 value to
                                        ' medDayMaxHigh. It applies to rows with 항 "03" or "04", G
                                        ' below "1" and a 약구 value of "3" or higher as strings,
                                        ' again only when mediListSeek returns "1".
                                        If Trim(yeZei) <> "" And Trim(CodeAdd) <> "" And Trim(yongbup) < "1" And (Trim(kHang) = "03" Or Trim(kHang) = "04") And Trim(Ymd) >= "3" Then
                                            If mediListSeek("0", yeZei, CurrentRecord.Ymd) = "1" Then
                                                medDayMaxHigh(CurrentRecord, chongto, CodeAdd)
                                            End If
                                        End If
                                        Call LeaveRow(CurrentRecord, False, False)
                                    End If
                                    LeaveRowEvent(PrescriptionSpread, PrescriptionSpread.ActiveSheet.SheetName)
                                    ' Rows with 약구 above "2" continue to 용법. The rest finish at 총
                                    ' and move to the next row's 코드, growing the sheet by one row
                                    ' if needed.
                                    If GbNo > "2" Then
                                        .SetActiveCell(i, Col_.Invoke("용법"))
                                    Else
                                        If i + 1 >= AH.Sheet.RowCount Then
                                            AH.Sheet.RowCount += 1
                                        End If
                                        .SetActiveCell(i + 1, Col_.Invoke("코드"))
                                    End If
                                    Exit Sub
                                End If
                                ' With no code, the same routing applies, except that a G value of
                                ' "M" also sends the cursor to 용법.
                                If GbNo > "2" Or yongbup = "M" Then
                                    .SetActiveCell(i, Col_.Invoke("용법"))
                                Else
                                    If i + 1 >= AH.Sheet.RowCount Then
                                        AH.Sheet.RowCount += 1
                                    End If
                                    .SetActiveCell(i + 1, Col_.Invoke("코드"))

                                End If
                            Case Col_.Invoke("용법")
                                Dim yeweck As String
                                Dim iluto As Double
                                Dim haesu As Integer
                                Dim yongbup As String

                                Dim Hang As String
                                Dim ilbaeGu As String
                                Dim GBn As String


                                yeweck = Trim(.Cells(i, Col_.Invoke("예")).Value)
                                iluto = NumericV(.Cells(i, Col_.Invoke("일투")), 0) '단위
                                haesu = NumericV(.Cells(i, Col_.Invoke("D")), 0)
                                yongbup = Trim(.Cells(i, Col_.Invoke("용법")).Value)

                                Hang = Trim(.Cells(i, Col_.Invoke("항")).Value)
                                ilbaeGu = Trim(.Cells(i, Col_.Invoke("목")).Value)

                                ' For rows with 항 "03", 목 "10" and a 예 value, yongbupHaesuMistake
                                ' checks the 용법 against the D count. A mismatch clears YsChange,
                                ' shows a message and keeps the cursor in 용법.
                                If Trim(Hang) = "03" And Trim(ilbaeGu) = "10" And Trim(yeweck) <> "" Then
                                    If yongbupHaesuMistake(yongbup, haesu) Then
                                        YsChange = False
                                        Call Msg("용법과 횟수가 맞지 않습니다.!!", MessageBoxButtons.OK, 1, "")
                                        Exit Sub
                                    End If
                                End If

                                GBn = Trim(.Cells(i, Col_.Invoke("G")).Value)
                                ' A coded row with G "M" is finished through mceSpray. A
                                ' non-numeric total is first set to 0, and LeaveFocus is held True
                                ' only around mceSpray and LeaveRow. The cursor then goes to the
                                ' row after the last row holding data, rather than to i + 1.
                                If Trim(Trim(.Cells(i, Col_.Invoke("코드")).Value)) <> "" And Trim(GBn) = "M" Then  '전산코드에 M입력시
                                    If IsNumeric(.Cells(i, Col_.Invoke("총")).Value) = False Then
                                        .Cells(i, Col_.Invoke("총")).Value = 0
                                    End If
                                    LeaveFocus = True
                                    mceSpray(False)
                                    YsChange = False
                                    Call LeaveRow(CurrentRecord, False, False)
                                    Dim i1 As Integer
                                    i1 = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                                    If i1 + 1 >= AH.Sheet.RowCount Then
                                        AH.Sheet.RowCount += 1
                                    End If
                                    .SetActiveCell(i1 + 1, Col_.Invoke("코드"))
                                    LeaveFocus = False
                                Else
                                    If i + 1 >= AH.Sheet.RowCount Then
                                        AH.Sheet.RowCount += 1
                                    End If
                                    .SetActiveCell(i + 1, Col_.Invoke("코드"))
                                End If
                        End Select

                    Case System.Windows.Forms.Keys.F5
                        ' F5 moves focus to the frmSkCodes panel only when the panel exists and
                        ' shows its first sheet.
                        If Not Me.frmSkCodes Is Nothing AndAlso Me.frmSkCodes.SkSpread.ActiveSheetIndex = 0 Then
                            Me.frmSkCodes.SkSpread.Focus()
                            Me.frmSkCodes.LastFocus()
                        End If

                    Case System.Windows.Forms.Keys.F9
                        ' F9 in 명칭 replaces a non-empty name with the result of ccSeek("01", ...).
                        ' An empty name is left alone.
                        If j = Col_.Invoke("명칭") Then
                            Comment = Trim(.Cells(i, j).Value)
                            If Trim(Comment) = "" Then
                            Else
                                .Cells(i, j).Value = ccSeek("01", Comment, False)
                            End If
                        End If

                End Select
            ElseIf (normalOrPrn = "PRN" Or normalOrPrn = "인슐린처방") And PGNAME <> "병동등록" Then
                '다른 처방인 경우 2015.03.30
                Schedule = Format(Public_Main.Schedule, "yyyyMMdd")
                ' This branch covers the PRN and 인슐린처방 sheets and is skipped entirely when PGNAME
                ' is "병동등록". Key code 190 in 코드, or 110 in any column, turns on Hangul input for
                ' an empty cell, without setting ImeMode as the main sheet does.
                If (j = Col_.Invoke("코드") AndAlso e.KeyCode = 190) Or e.KeyCode = 110 Then
                    If Trim(.Cells(i, j).Value) = "" Then
                        modCommon.HanOn(PrescriptionSpread)
                    End If
                End If
                Select Case e.KeyCode
                    Case System.Windows.Forms.Keys.Delete
                        ' Delete goes straight to DeletePrnRow here, with no permission or column
                        ' check.
                        DeletePrnRow(PrescriptionSpread.ActiveSheet.SheetName, i)
                    Case System.Windows.Forms.Keys.Insert
                        ' After AddRows, the old row sits at i + 1. Its 날짜 value, stripped of
                        ' dashes, is written into the new row's 일자, and the old row's 일자 is
                        ' cleared. In the 일자 column an empty date falls back to Schedule;
                        ' elsewhere nothing is written when it is empty. Example: eight digits
                        ' dddddddd come back as dddd-dd-dd.
                        .AddRows(i, 1)
                        Dim yymmdd As String
                        If j = Col_.Invoke("일자") Then
                            yymmdd = Trim(Replace(.Cells(i + 1, Col_.Invoke("날짜")).Text, "-", ""))
                            If yymmdd = "" Then
                                yymmdd = Schedule
                            End If
                            .Cells(i, Col_.Invoke("일자")).Value = Format(Val(yymmdd), "0000-00-00")
                            .Cells(i + 1, Col_.Invoke("일자")).Value = Nothing
                        Else
                            yymmdd = Trim(Replace(.Cells(i + 1, Col_.Invoke("날짜")).Text, "-", ""))
                            If Trim(yymmdd) <> "" Then
                                .Cells(i, Col_.Invoke("일자")).Value = Format(Val(yymmdd), "0000-00-00")
                                .Cells(i + 1, Col_.Invoke("일자")).Value = Nothing
                            End If
                        End If
                    Case System.Windows.Forms.Keys.Return
                        '엔터키이벤트
                        ChartNo = Trim(CurrentRecord.Chart)
                        ' Unlike the main sheet, this sheet requires the chart number for every
                        ' program.
                        If Trim(ChartNo) = "" Then
                            Msg("차트번호를 확인하세요.!!", MessageBoxButtons.OK, 1, "")
                            Exit Sub
                        End If

                        Select Case j
                            Case Col_.Invoke("코드")
                                '코드
                                Comment = Trim(.Cells(i, Col_.Invoke("코드")).Value)
                                ' An empty code sets the input mode from Setup55 and moves the
                                ' cursor to 명칭, where a name-only line is handled.
                                If Trim(Comment) = "" Then
                                    If UCase(Trim(WSREC.Setup55)) = "Y" Then
                                        modCommon.HanOn(PrescriptionSpread)
                                    Else
                                        modCommon.HanOff(PrescriptionSpread)
                                    End If
                                    .SetActiveCell(i, Col_.Invoke("명칭"))
                                    Exit Sub
                                End If
                                ' The code is normalized with NumFormat before any check, whether
                                ' it is numeric or not.
                                Comment = NumFormat(Comment)
                                ' When PRNMcCheck accepts the code, the typed row is removed and
                                ' PRNSpray fills rows from index i. The cursor then goes to the
                                ' row after the last data row, and 100 rows are added when that
                                ' would run past the end.
                                If PRNMcCheck(Comment, Schedule) Then
                                    .RemoveRows(i, 1)
                                    PRNSpray(i, Comment, PrescriptionSpread.ActiveSheet.SheetName)
                                    Dim i1 As Integer
                                    i1 = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                                    If i1 + 1 >= .RowCount Then
                                        .RowCount += 100
                                    End If
                                    .SetActiveCell(i1 + 1, Col_.Invoke("코드"))
                                    Exit Sub
                                Else
                                    '약찾기
                                    If Strings.Left(Comment, 1) = "." Then
                                        ' A leading "." searches by name using the active sheet's
                                        ' index. Otherwise the normalized code is written back
                                        ' before PRNInput checks it.
                                        If ysCodeNameSeek(Mid(Comment, 2), Schedule, PrescriptionSpread.ActiveSheetIndex, i, Col_.Invoke("코드"), Comment) = False Then
                                            .Cells(i, Col_.Invoke("코드")).Value = ""
                                            Exit Sub
                                        ElseIf Trim(Comment) = "" Then
                                            Exit Sub
                                        End If
                                    Else
                                        .Cells(i, Col_.Invoke("코드")).Value = Comment
                                    End If
                                    ' If PRNInput returns False, the code is cleared and the
                                    ' cursor stays in 코드; if it returns True, the cursor moves on
                                    ' to 종료일자.
                                    If PRNInput(PrescriptionSpread.ActiveSheet.SheetName, Comment, i, 0, 0, 0, "", "", "", "", "") = False Then
                                        .Cells(i, Col_.Invoke("코드")).Value = ""
                                        .SetActiveCell(i, Col_.Invoke("코드"))
                                        Exit Sub
                                    Else
                                        .SetActiveCell(i, Col_.Invoke("종료일자"))
                                        Exit Sub
                                    End If
                                    '약찾기
                                End If
                            Case Col_.Invoke("명칭")
                                Dim ysCode As String
                                Dim ysName As String
                                ysCode = Trim(.Cells(i, Col_.Invoke("코드")).Value)
                                ysName = Trim(.Cells(i, Col_.Invoke("명칭")).Value)
                                modCommon.HanOff(CType(PrescriptionSpread, Control))
                                ' When both cells are empty, the cursor returns to 코드. A name
                                ' without a code is a free-text line: an empty 날짜 defaults to the
                                ' visit date, an empty 종료일자 is derived from that date by
                                ' Set_PrnEndDate, and the cursor moves past the last data row.
                                If Trim(ysCode) = "" And Trim(ysName) = "" Then
                                    .SetActiveCell(i, Col_.Invoke("코드"))
                                    Exit Sub
                                ElseIf Trim(ysCode) = "" And Trim(ysName) <> "" Then
                                    If Trim(.Cells(i, Col_.Invoke("날짜")).Value) = "" Then
                                        .Cells(i, Col_.Invoke("날짜")).Value = Trim(CurrentRecord.Ymd)
                                    End If
                                    If Replace(.Cells(i, Col_.Invoke("종료일자")).Text, "-", "") = "" Then
                                        Dim strDay As String
                                        strDay = Replace(.Cells(i, Col_.Invoke("날짜")).Text, "-", "")
                                        .Cells(i, Col_.Invoke("종료일자")).Value = Set_PrnEndDate(strDay)
                                    End If
                                    Dim i1 As Integer
                                    i1 = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                                    If i1 + 1 >= .RowCount Then
                                        .RowCount += 100
                                    End If
                                    .SetActiveCell(i1 + 1, Col_.Invoke("코드"))
                                    Exit Sub
                                Else
                                    .SetActiveCell(i, Col_.Invoke("종료일자"))
                                    Exit Sub
                                End If
                            ' For any column from 종료일자 to 총투, Enter steps one column right. Select
                            ' Case takes the first matching case, so this range is tested before
                            ' 용법.
                            Case Col_.Invoke("종료일자") To Col_.Invoke("총투")
                                .SetActiveCell(i, j + 1)
                            Case Col_.Invoke("용법")
                                ' Enter in 용법 ends the PRN line and jumps to the row after the
                                ' last data row, adding 100 rows when needed.
                                Dim i1 As Integer
                                i1 = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                                If i1 + 1 >= .RowCount Then
                                    .RowCount += 100
                                End If
                                .SetActiveCell(i1 + 1, Col_.Invoke("코드"))
                                Exit Sub
                        End Select
                End Select
            End If
        End With
    End Sub

End Class
