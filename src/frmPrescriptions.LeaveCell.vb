' Handles leaving a cell in the prescription grid. It first switches the IME mode for the next
' cell. It then branches on the active sheet and on the column being left, and checks the value
' just edited. A rejected value is either restored from a shadow column (names ending in ".",
' "oGu", "pChongto", "pWecode") or left with a message. An accepted row goes through recalculation
' (guChange, SprInput, DoublePresSpread, mceSpray, HisRepeat) and then LeaveRow. Two shared flags
' coordinate this: YsChange marks a pending edit and is cleared here before the work runs, so each
' edit is processed once. LeaveFocus guards the total and usage branches while they call into row
' processing.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Drawing
Imports ComPublic.Herb
Imports ComPublic.Prescription.Models
Imports cspModCommon.InCheck
Imports cspCalculateStructure
Imports ComPublic.CheopMethod
Imports System.Linq
Imports ComPublic.Medical.Pharmacy
Imports ComPublic.MEDI
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread

Partial Public Class frmPrescriptions
    Inherits UserControl

    ''' <summary>
    ''' e.Row and e.Column name the cell being left, and e.NewColumn the cell being entered. Every
    ''' branch of the main Select ends in Exit Sub, so only one column's handling runs per event.
    ''' </summary>
    Private Sub sprCb_LeaveCell(sender As Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles PrescriptionSpread.LeaveCell
        With PrescriptionSpread.ActiveSheet
            ' Only these three sheets get the IME switch. Or is not short-circuiting here, so all
            ' three name comparisons are evaluated.
            If PrescriptionSpread.ActiveSheet.SheetName = "진료내역" Or PrescriptionSpread.ActiveSheet.SheetName = "PRN" Or PrescriptionSpread.ActiveSheet.SheetName = "인슐린처방" Then
                ' Hangul input is chosen only when Setup55 is "Y" and the cursor is moving into
                ' "명칭". Every other target column gets Alpha input, so codes and quantities are
                ' typed in Latin mode.
                If UCase(Trim(WSREC.Setup55)) = "Y" And e.NewColumn = .Columns("명칭").Index Then
                    PrescriptionSpread.ImeMode = ImeMode.Hangul
                Else
                    PrescriptionSpread.ImeMode = ImeMode.Alpha
                End If
            End If
        End With

        Select Case PrescriptionSpread.ActiveSheet.SheetName
            Case "진료내역"
                With PrescriptionSpread.Sheets("진료내역")
                    ' GetCol looks up a column index by header name on the sheet bound by the
                    ' With. Each Case compares e.Column to those indexes in written order, and the
                    ' first match wins.
                    Dim GetCol = Function(colName As String) .Columns(colName).Index
                    Select Case e.Column
                        Case GetCol("코드")
                            Dim yuyb As String
                            Dim yuyb1 As String
                            ' "코드." holds the row's previous code. If the user blanked "코드" while
                            ' that shadow still has a value, the old code is written back, so
                            ' clearing the cell restores the item rather than dropping it.
                            yuyb = Trim(CStr(.Cells(e.Row, .Columns("코드").Index).Value))
                            yuyb1 = Trim(CStr(.Cells(e.Row, .Columns("코드.").Index).Value))    : '2007-11-05
                            If yuyb = "" And yuyb1 <> "" Then
                                .Cells(e.Row, .Columns("코드").Index).Value = yuyb1
                            End If
                            ' Both paths exit, so this only clears a pending YsChange; leaving the
                            ' code column never triggers LeaveRow.
                            If YsChange = True Then
                                YsChange = False
                                Exit Sub
                            End If
                            Exit Sub
                        Case GetCol("명칭")
                            ' A row with a name but no code gets spreadSeqSet with the visit date
                            ' and 0. A row that has a code is left alone.
                            If Trim(CStr(.Cells(e.Row, GetCol("코드")).Value)) = "" And Trim(CStr(.Cells(e.Row, GetCol("명칭")).Value)) <> "" Then
                                spreadSeqSet(PrescriptionSpread.Sheets("진료내역"), e.Row, CurrentRecord.Ymd, 0)
                            End If
                            Exit Sub
                        ' Runs only when an edit is pending. It collects the row into locals, may
                        ' block the change for a submitted chuna claim, then recalculates through
                        ' guChange or SprInput and finishes with LeaveRow.
                        Case GetCol("G")
                            If YsChange = True Then
                                YsChange = False
                                Dim YsCode As String
                                Dim Gu As String
                                Dim Gn As String
                                Dim Il As Double
                                Dim Ho As Integer
                                Dim Ch As Integer
                                Dim YB As String
                                Dim Jo As String
                                Dim Gum As String
                                Dim Hang As String
                                Dim Mok As String
                                Dim DayUp As Integer
                                Dim JyAuto As Double
                                Dim ysLeaveBasis As String     : '2019-07-11
                                Dim ysLeaveSeCode As String     : ' 2019-06-28
                                Dim ysLeaveChim As String     : ' 2019-06-28
                                Dim ysLeaveHyul1 As String     : ' 2019-06-28
                                Dim ysLeaveHyul2 As String     : ' 2019-06-28
                                Dim ysLeaveHyul3 As String     : ' 2019-06-28
                                ' An empty formatted code means there is no item to recalculate,
                                ' so the change is dropped without calling LeaveRow.
                                YsCode = NumFormat(CStr(.Cells(e.Row, GetCol("코드")).Value))
                                If YsCode = "" Then Exit Sub
                                Gu = Trim(CStr(.Cells(e.Row, GetCol("G")).Value))
                                ' A blank group defaults to "0", the same default cOld gets below,
                                ' so both sides of the later Gu <> cOld test are non-empty
                                ' strings.
                                If Trim(Gu) = "" Then Gu = "0"
                                Gn = Trim(CStr(.Cells(e.Row, GetCol("예")).Value))
                                Il = NumericV(.Cells(e.Row, GetCol("일투")), 0)
                                Ho = NumericV(.Cells(e.Row, GetCol("D")), 0)
                                Ch = NumericV(.Cells(e.Row, GetCol("총")), 0)
                                YB = Trim(.Cells(e.Row, GetCol("용법")).Value)
                                Jo = IIf(.Cells(e.Row, GetCol("검")).Value = True, "Y", "")
                                Gum = Trim(CStr(.Cells(e.Row, GetCol("I/II")).Value))
                                Hang = Trim(.Cells(e.Row, .Columns("항").Index).Value)
                                Mok = Trim(.Cells(e.Row, .Columns("목").Index).Value)
                                DayUp = NumericV(.Cells(e.Row, GetCol("Dup")), 0)
                                JyAuto = NumericV(.Cells(e.Row, GetCol("Auto")), 0)
                                ysLeaveBasis = ""
                                ysLeaveSeCode = ""
                                ysLeaveChim = ""
                                ysLeaveHyul1 = ""
                                ysLeaveHyul2 = ""
                                ysLeaveHyul3 = ""
                                Dim cOld As String
                                ' cOld is the first character of "oGu", the group before this
                                ' edit. It is used both in the block test and to put "G" back when
                                ' the change is refused.
                                cOld = Strings.Left(CStr(.Cells(e.Row, .Columns("oGu").Index).Value), 1)
                                If Trim(cOld) = "" Then cOld = "0"
                                ' These fields are filled only when Hanbang is True. Otherwise
                                ' they stay empty strings and go into SprInputDto as such.
                                If Hanbang = True Then
                                    ysLeaveBasis = Strings.Left(CStr(.Cells(e.Row, GetCol("가감")).Value), 1)
                                    ysLeaveSeCode = Trim(CStr(.Cells(e.Row, GetCol("가감코드")).Value))        ' 2019-06-28
                                    ' basis and chim are both read as the first character of the
                                    ' same "가감" cell.
                                    ysLeaveChim = Strings.Left(CStr(.Cells(e.Row, GetCol("가감")).Value), 1)        ' 2019-06-28

                                    ' Each "혈" cell is parsed by Get_Hyul with "|" as separator
                                    ' into its own ysLeaveHyul variable. jindan is reset before
                                    ' every call so each parse starts from an empty value.
                                    Dim yhgu As String = Trim(.Cells(e.Row, GetCol("혈1")).Value)
                                    Dim jindan As String = ""
                                    Get_Hyul(yhgu, jindan, ysLeaveHyul1, "|")

                                    yhgu = Trim(.Cells(e.Row, GetCol("혈2")).Value) : jindan = ""
                                    Get_Hyul(yhgu, jindan, ysLeaveHyul2, "|")

                                    yhgu = Trim(.Cells(e.Row, GetCol("혈3")).Value) : jindan = ""
                                    Get_Hyul(yhgu, jindan, ysLeaveHyul3, "|")

                                End If
                                ' Refusing a group change needs every one of these to hold:
                                ' program name, chuna setting and link option, HanbangYn, visit
                                ' type 04/05/07, visit date at or after the fixed cutoff string, 항
                                ' "04" with 목 "53"/"54", and both visit and row saved (Auto > 0).
                                If Hanbang = True AndAlso (PGNAME = "한방진료실" Or PGNAME = "한방수납등록" Or PGNAME = "병동등록") Then
                                    ' cOld < "1" is a string test, true for "0". For example cOld
                                    ' "0" and Gu "1" passes both the old-group test and Gu <>
                                    ' cOld. VB evaluates And and AndAlso left to right at the same
                                    ' precedence, so the final AndAlso calls IsSubmit only after
                                    ' every earlier condition is True.
                                    If (UCase(WSREC.UseChuna) = "Y" AndAlso BaseListData.연동관련.한방추나요법) And WSREC.HanbangYn _
                                        And (Trim(CurrentRecord.Yuhyung) = "04" Or Trim(CurrentRecord.Yuhyung) = "05" Or Trim(CurrentRecord.Yuhyung) = "07") _
                                        And Trim(CurrentRecord.Ymd) >= "20190408" And Trim(Hang) = "04" And (Trim(Mok) = "53" Or Trim(Mok) = "54") _
                                        And CurrentRecord.Auto > 0 And JyAuto > 0 And Trim(cOld) < "1" And Trim(Gu) <> Trim(cOld) _
                                        AndAlso ChunalistRepository.IsSubmit(CLng(CurrentRecord.Auto), CLng(JyAuto), CurrentRecord.Saup, CurrentRecord.Ymd) Then
                                        ' The message says a chuna claim already submitted to HIRA
                                        ' exists and cannot be changed. "G" is restored to cOld
                                        ' and the handler exits without recalculating or calling
                                        ' LeaveRow.
                                        Msg("심평원에 제출된 추나요법이 존재합니다.!!" & vbCrLf & vbCrLf & "변경할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                                        .Cells(e.Row, .Columns("G").Index).Value = cOld
                                        Exit Sub
                                    End If
                                End If
                                ' A row with a saved id (JyAuto > 0) is regrouped through
                                ' guChange, which gets only code, row, group, daily dose, total
                                ' and I/II. An unsaved row is rebuilt through SprInput from every
                                ' field collected above.
                                If JyAuto > 0 Then
                                    guChange(YsCode, e.Row, Gu, Il, Ch, Gum)
                                Else
                                    ' reRead is True and orderChk is "N". Daily dose, count,
                                    ' total, usage, 예, 검 flag, Dup and the Hanbang fields come
                                    ' from the row as read above.
                                    Dim para As New SprInputDto
                                    With para
                                        .ysCode = YsCode
                                        .row = e.Row
                                        .orderChk = "N"
                                        .chongto = Ch
                                        .ilto = Il
                                        .haesu = Ho
                                        .yongbup = YB
                                        .yewe = Gn
                                        .gu = Gu
                                        .reRead = True
                                        .gsChk = Jo
                                        .dup = DayUp
                                        .jyAuto = JyAuto
                                        .basis = ysLeaveBasis               ' 2019-06-29
                                        .seCode = ysLeaveSeCode
                                        .chim = ysLeaveChim               ' 2019-06-29
                                        .hyul1 = ysLeaveHyul1
                                        .hyul2 = ysLeaveHyul2
                                        .hyul3 = ysLeaveHyul3
                                    End With
                                    SprInput(para)
                                End If

                                ' Called after either recalculation path with the current visit
                                ' record, so the row is committed with the new group.
                                LeaveRow(CurrentRecord, False, False)
                            End If
                            Exit Sub
                        ' With an edit pending, the row is re-run through DoublePresSpread. For
                        ' non-Hanbang visits a drug-shopping check may follow, and LeaveRow runs
                        ' unless that check fails.
                        Case GetCol("예")
                            If YsChange = True Then
                                YsChange = False
                                DoublePresSpread(e.Row)
                                If Not Hanbang Then
                                    ' The check needs the visit date and today's date both at or
                                    ' after the same cutoff string, plus program name "진료실" or
                                    ' "수납등록".
                                    If CurrentRecord.Ymd >= "20240614" Then
                                        Dim AA0101 As DateTime : AA0101 = DateTime.Now
                                        If AA0101.ToString("yyyyMMdd") >= "20240614" Then
                                            If PGNAME = "진료실" Or PGNAME = "수납등록" Then
                                                Dim jy(0) As clsCalculateStructure.jyRecord
                                                Dim jyCnt As Integer = -1
                                                ' YsRead fills jy(0) from this row for the visit
                                                ' date. Yewe is then emptied before the record is
                                                ' handed to the check.
                                                YsRead(jy, jyCnt, e.Row, CurrentRecord.Ymd, False)
                                                jy(0).Yewe = ""
                                                ' Saup is 1-based and the configuration list is
                                                ' 0-based. For example Saup "1" gives index 0 and
                                                ' Saup "2" gives index 1. The check only runs when
                                                ' that entry has a non-empty 인증키.
                                                Dim saupIdx As Integer = CInt(Val(CurrentRecord.Saup) - 1)
                                                If BaseListR.마약류투약내역조회 IsNot Nothing AndAlso BaseListR.마약류투약내역조회(saupIdx).인증키 <> "" Then
                                                    PreventDrugShoppingChk(jy(0), 0, False, PJINCHAL)
                                                    ' PDSFail is a shared flag left True by a failed
                                                    ' check. "예" on the active row is put back from
                                                    ' "pWecode", and the flag is reset so the next check
                                                    ' starts clear. The exit skips both LeaveRow and the
                                                    ' recoloring below.
                                                    If PDSFail = True Then
                                                        With PrescriptionSpread.ActiveSheet
                                                            .CellX(.ActiveRowIndex, "예").Value = .CellX(.ActiveRowIndex, "pWecode").Value
                                                        End With
                                                        PDSFail = False
                                                        Exit Sub
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If        ' 19-11-07
                                LeaveRow(CurrentRecord, False, False)
                            End If
                            ' Runs on every exit from "예" except a failed check. The text turns
                            ' red when Weibgu is "2" and the cell is not blank, and black
                            ' otherwise.
                            .Cells(e.Row, GetCol("예")).ForeColor = IIf(Trim(CurrentRecord.Weibgu) = "2" And Trim(CStr(.Cells(e.Row, GetCol("예")).Value)) <> "", Color.Red, Color.Black)
                            Exit Sub
                        Case GetCol("일투")
                            ' Rows without a code, and "M"-group rows, get no daily-dose checks.
                            If Trim(CStr(.Cells(e.Row, GetCol("코드")).Value)) = "" Then Exit Sub
                            If Trim(CStr(.Cells(e.Row, GetCol("G")).Value)) = "M" Then Exit Sub
                            Dim Il As Double
                            Dim OldIl As Double
                            Dim Ye As String
                            Dim YuAuto As Integer
                            Il = NumericV(.Cells(e.Row, GetCol("일투")), 0)
                            ' "일투." holds the daily dose before this edit and is the value
                            ' restored on refusal.
                            OldIl = NumericV(.Cells(e.Row, GetCol("일투.")), 0) : '2011-11-30일 이후로 조제완료콤보상태일때 코드값이 변경되면 증가할수 없음
                            Ye = Trim(.Cells(e.Row, GetCol("코드.")).Value)
                            YuAuto = Val(.Cells(e.Row, GetCol("Auto")).Value)
                            If Not Hanbang Then
                                ' For non-Hanbang visits, when JojeChk reports the item already
                                ' dispensed, only an increase is refused. Lowering the dose, or
                                ' keeping it, passes.
                                If ReimbursementLog.DrugQuantityAdjuster.JojeChk(Ye, CurrentRecord.Auto, YuAuto, CurrentRecord.Chart, CurrentRecord.Ymd, False, "01", 0, 0, False) AndAlso Il > OldIl Then
                                    Msg("이미 조제완료된 건입니다. 값을 증가할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                                    .Cells(e.Row, GetCol("일투")).Value = OldIl
                                    Exit Sub
                                End If
                            End If
                            Dim cValid As Single
                            ' A zero or negative dose shows a message and exits with the bad value
                            ' still in the cell and any pending YsChange untouched.
                            If Il <= 0 Then
                                Msg("일투여량 입력이 잘못되었습니다.!!!", MessageBoxButtons.OK, 1, "")
                                Exit Sub
                            Else
                                ' Precision depends on visit date against a cutoff string: four
                                ' decimals on or after it, two before it. A later visit with
                                ' 0.00004 rounds below 0.0001, so the warning appears but nothing
                                ' exits. The cell is not rewritten, and processing continues to
                                ' LeaveRow.
                                cValid = Round(Il, 4, False, "")
                                If cValid < 0.0001 And Trim(CurrentRecord.Ymd) >= "20110901" Then
                                    Msg("일투여량 입력을 확인하세요.!!!" & vbCrLf & "일투여량은 " & "소숫점다섯째자리에서 반올림합니다.!!", MessageBoxButtons.OK, 1, "")
                                Else
                                    cValid = Round(Il, 2, False, "")
                                    ' For an earlier visit, 0.004 rounds below 0.01, so a message
                                    ' shows and the handler exits. A valid value is written back
                                    ' rounded: 1.23456 becomes 1.23 before the cutoff and 1.2346
                                    ' after it.
                                    If cValid < 0.01 And Trim(CurrentRecord.Ymd) < "20110901" Then
                                        Msg("일투여량 입력을 확인하세요.!!!" & vbCrLf & "일투여량은 " & "소숫점셋째자리에서 반올림합니다.!!", MessageBoxButtons.OK, 1, "")
                                        Exit Sub
                                    Else
                                        .Cells(e.Row, GetCol("일투")).Value = IIf(Trim(CurrentRecord.Ymd) < "20110901", Round(Il, 2, False, ""), Round(Il, 4, False, ""))
                                    End If
                                End If
                            End If
                            ' Only after the dose passes are DoublePresSpread and LeaveRow run for
                            ' a pending edit.
                            If YsChange = True Then
                                YsChange = False
                                DoublePresSpread(e.Row)
                                LeaveRow(CurrentRecord, False, False)
                            End If
                            Exit Sub
                        ' Same pattern as the daily dose, for the count. An increase is refused
                        ' once dispensed, and the cell reverts to "D.". There is no range or
                        ' rounding check here.
                        Case GetCol("D")
                            Dim Ho As Double
                            Dim OldHo As Double
                            Dim Ye As String
                            Dim YuAuto As Integer
                            Ho = NumericV(.Cells(e.Row, GetCol("D")), 0)
                            OldHo = NumericV(.Cells(e.Row, GetCol("D.")), 0) : '2011-11-30일 이후로 조제완료콤보상태일때 코드값이 변경되면 증가할수 없음
                            Ye = Trim(.Cells(e.Row, GetCol("코드.")).Value)
                            YuAuto = Val(.Cells(e.Row, GetCol("Auto")).Value)
                            If Not Hanbang Then
                                If ReimbursementLog.DrugQuantityAdjuster.JojeChk(Ye, CurrentRecord.Auto, YuAuto, CurrentRecord.Chart, CurrentRecord.Ymd, False, "01", 0, 0, False) AndAlso Ho > OldHo Then
                                    Msg("이미 조제완료된 건입니다. 값을 증가할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                                    .Cells(e.Row, GetCol("D")).Value = OldHo
                                    Exit Sub
                                End If
                            End If
                            If YsChange = True Then
                                YsChange = False
                                DoublePresSpread(e.Row)
                                LeaveRow(CurrentRecord, False, False)
                            End If
                            Exit Sub
                        Case GetCol("총")
                            Dim Code As String
                            Dim Name As String
                            Dim CodeN As String = ""
                            Dim NameN As String = ""
                            ' The next row's code and name are read inside Try, so any error just
                            ' leaves them empty. They decide below whether mceSpray may run.
                            Try
                                CodeN = Trim(.Cells(e.Row + 1, GetCol("코드")).Value)
                                NameN = Trim(.Cells(e.Row + 1, GetCol("명칭")).Value)
                            Catch : End Try
                            Code = Trim(.Cells(e.Row, GetCol("코드")).Value)
                            Name = Trim(.Cells(e.Row, GetCol("명칭")).Value)
                            ' LeaveFocus is a re-entry guard. Work starts only when it is False,
                            ' it is set True for the duration, and every exit inside this block
                            ' clears it again.
                            If Trim(Code) <> "" And LeaveFocus = False Then
                                LeaveFocus = True
                                Dim Cod As String
                                Dim jonY As Boolean
                                Dim str8 As String
                                Dim repChongto As Integer
                                Cod = Code
                                ' str8 is characters 3 to 10 of the code. A repeat code is "*1" to
                                ' "*6", or "*" followed by digits that Format and IsDate accept as
                                ' a yyyy-MM-dd date. And binds tighter than Or, so the "*" prefix
                                ' test pairs only with the date test.
                                str8 = Mid(Cod, 3, 8)
                                repChongto = NumericV(.Cells(e.Row, GetCol("총")), 0)
                                If Trim(Cod) = "*1" Or Trim(Cod) = "*2" Or Trim(Cod) = "*3" Or Trim(Cod) = "*4" Or Trim(Cod) = "*5" Or Trim(Cod) = "*6" _
                                    Or Strings.Left(Cod, 1) = "*" And IsDate(Format(Val(str8), "0000-00-00")) = True Then
                                    ' A repeat code with total 0 is treated as total 1 before
                                    ' HisRepeat runs.
                                    If repChongto = 0 Then repChongto = 1
                                    jonY = HisRepeat(Cod, repChongto, str8) : '200102
                                    ' When HisRepeat finds nothing, a "no data to repeat" message
                                    ' is shown and the guard is cleared. On success the pending
                                    ' flag is cleared and LeaveRow commits the repeated rows.
                                    If jonY = False Then
                                        If LeaveFocus = True Then
                                            LeaveFocus = True
                                            Msg("반복할 자료가 없습니다.!!!", MessageBoxButtons.OK, 1, "")
                                        End If
                                        If LeaveFocus Then LeaveFocus = False
                                    Else
                                        YsChange = False
                                        LeaveRow(CurrentRecord, False, False)
                                    End If
                                    If LeaveFocus = True Then LeaveFocus = False
                                    Exit Sub
                                End If
                                Dim Gu As String
                                Gu = Trim(.Cells(e.Row, GetCol("G")).Value)
                                ' The cell is rewritten with the number NumericV produced, so a
                                ' blank or non-numeric total is replaced by that value.
                                .Cells(e.Row, GetCol("총")).Value = repChongto
                                If UCase(Trim(Gu)) = "M" Then

                                    Dim nData As Boolean : nData = False
                                    ' An "M"-group row goes to mceSpray only when it is the last
                                    ' filled row. If the next row has a code or name, the handler
                                    ' exits with the guard cleared. LeaveRow runs only when
                                    ' mceSpray sets nData.
                                    If Trim(CodeN) <> "" Or Trim(NameN) <> "" Then LeaveFocus = False : Exit Sub
                                    mceSpray(nData)
                                    If nData = True Then
                                        YsChange = False : LeaveRow(CurrentRecord, False, False)
                                    End If

                                    If LeaveFocus = True Then LeaveFocus = False
                                    Exit Sub
                                End If
                                Dim ElSeq As Integer
                                Dim YsHang As String
                                Dim YsMok As String
                                Dim YsCode As String
                                Dim YsYakgu As String
                                Dim YsSungCode As String
                                Dim YsAuto As Double
                                Dim YsPrevChongto As Integer
                                Dim YsOrderDate As String
                                Dim YsOrderChongto As Integer
                                ElSeq = NumericV(.Cells(e.Row, GetCol("순번")), 0)
                                YsHang = Trim(.Cells(e.Row, GetCol("항")).Value)
                                YsMok = Trim(.Cells(e.Row, GetCol("목")).Value)
                                YsCode = Trim(.Cells(e.Row, GetCol("전산코드")).Value)
                                YsYakgu = Trim(.Cells(e.Row, .Columns("약구").Index).Value)
                                YsSungCode = Trim(.Cells(e.Row, .Columns("성분코드").Index).Value)
                                YsAuto = NumericV(.Cells(e.Row, GetCol("Auto")), 0)
                                YsPrevChongto = NumericV(.Cells(e.Row, GetCol("pChongto")), 0)
                                YsOrderDate = Replace(Trim(.Cells(e.Row, GetCol("OrderDay")).Value), "-", "")
                                YsOrderChongto = NumericV(.Cells(e.Row, GetCol("OrderChongto")), 0)
                                Dim ChongtoMsg As String
                                ' ChongtoCheck returns a message for a refused total. Comparing a
                                ' String with Nothing treats an empty string as Nothing, so both
                                ' mean the total is accepted. A refused total reverts to
                                ' "pChongto".
                                ChongtoMsg = ChongtoCheck(e.Row, CStr(repChongto))
                                If ChongtoMsg <> Nothing Then
                                    Msg(ChongtoMsg, MessageBoxButtons.OK, 1, "")
                                    .Cells(e.Row, GetCol("총")).Value = YsPrevChongto
                                    If LeaveFocus = True Then LeaveFocus = False
                                    Exit Sub
                                End If
                                '2004-04-12 추가
                                If repChongto > 0 And Trim(YsHang) = "03" And Trim(YsMok) = "10" Then
                                    ' A positive total on a 항 "03"/목 "10" row is kept in SCHONGTO.
                                    Public_Main.SCHONGTO = repChongto
                                End If
                                If YsChange = True Then
                                    YsChange = False
                                    ' For a pending edit on a 03/10 row with Weibgu "2", visit
                                    ' date at or after the cutoff and group below "1", a total
                                    ' above 30 adds note "JT014" when mediListSeek returns "1".
                                    ' For example 31 qualifies and 30 does not.
                                    If Trim(CurrentRecord.Weibgu) = "2" And Trim(CurrentRecord.Ymd) >= "20110901" And Trim(Gu) < "1" And Trim(YsHang) = "03" And Trim(YsMok) = "10" And repChongto > 30 Then
                                        If mediListSeek("0", YsCode, CurrentRecord.Ymd) = "1" Then ChamgoAdd(e.Row, Code, Name, "JT014", ElSeq, "")
                                    End If
                                    ' The daily-maximum check needs a 전산코드 and 성분코드, group below
                                    ' "1", 항 "03" or "04", and 약구 at least "3". All these are
                                    ' string comparisons.
                                    If Trim(YsCode) <> "" And Trim(YsSungCode) <> "" And Trim(Gu) < "1" And (Trim(YsHang) = "03" Or Trim(YsHang) = "04") And Trim(YsYakgu) >= "3" Then
                                        If mediListSeek("0", YsCode, CurrentRecord.Ymd) = "1" Then medDayMaxHigh(CurrentRecord, repChongto, YsSungCode)
                                    End If
                                    LeaveRow(CurrentRecord, False, False)
                                End If
                                If LeaveFocus = True Then LeaveFocus = False
                                Exit Sub
                            End If
                            Exit Sub
                        Case GetCol("용법")
                            Dim Gn As String
                            Dim Ho As Integer
                            Dim YongyoBup As String
                            Dim YongBupS As String
                            Dim Hang As String
                            Dim Mok As String
                            Dim YsCode As String
                            Dim YsAuto As String
                            Gn = Trim(.Cells(e.Row, GetCol("예")).Value)
                            Ho = NumericV(.Cells(e.Row, GetCol("D")), 0)
                            YongyoBup = Trim(.Cells(e.Row, GetCol("용법")).Value)
                            YongBupS = Trim(.Cells(e.Row, GetCol("용법.")).Value)
                            Hang = Trim(.Cells(e.Row, GetCol("항")).Value)
                            Mok = Trim(.Cells(e.Row, GetCol("목")).Value)
                            YsCode = Trim(.Cells(e.Row, .Columns("코드.").Index).Value)
                            YsAuto = NumericV(.Cells(e.Row, .Columns("Auto").Index), 0)
                            ' The usage/count mismatch check applies only to a pending edit on a
                            ' 03/10 row with 예 filled. On a mismatch YsChange is cleared, so this
                            ' edit never reaches LeaveRow.
                            If YsChange = True And Hang = "03" And Mok = "10" And Trim(Gn) <> "" Then
                                If yongbupHaesuMistake(YongyoBup, Ho) = True Then
                                    YsChange = False
                                    Msg("용법과 횟수가 맞지 않습니다.!!", MessageBoxButtons.OK, 1, "")
                                    Exit Sub
                                End If
                            End If
                            If Not Hanbang Then
                                ' Once JojeChk reports the item processed by the pharmacy, a new
                                ' usage that sorts after "용법." as a string is refused and the old
                                ' usage is restored.
                                If ReimbursementLog.DrugQuantityAdjuster.JojeChk(YsCode, CurrentRecord.Auto, YsAuto, CurrentRecord.Chart, CurrentRecord.Ymd, True, "01", 0, 0, True) AndAlso YongyoBup > YongBupS Then
                                    Msg("이미 약국에서 처리완료된 건입니다. 용법을 변경할수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                                    .Cells(e.Row, GetCol("용법")).Value = YongBupS
                                    Exit Sub
                                End If
                            End If
                            Dim CodeN As String = ""
                            Dim NameN As String = ""
                            Try
                                CodeN = Trim(.Cells(e.Row + 1, GetCol("코드")).Value)
                                NameN = Trim(.Cells(e.Row + 1, GetCol("명칭")).Value)
                            Catch : End Try
                            ' When the next row has a code or name, leaving usage does nothing
                            ' more. Mid-list rows are committed when the cursor reaches the last
                            ' row.
                            If CodeN <> "" Or NameN <> "" Then Exit Sub
                            Dim Gu As String
                            Gu = Trim(.Cells(e.Row, GetCol("Gu")).Value)
                            ' "M"-group rows read "Gu" here, not "G". A total that sorts below "1"
                            ' as a string, such as blank or "0", is set to 1 before mceSpray runs.
                            If Trim(Trim(.Cells(e.Row, GetCol("코드")).Value)) <> "" And Trim(Gu) = "M" And LeaveFocus = False Then
                                Dim nData As Boolean : nData = False
                                LeaveFocus = True
                                If Trim(CStr(.Cells(e.Row, GetCol("총")).Value)) < "1" Then .Cells(e.Row, GetCol("총")).Value = 1
                                mceSpray(nData)
                                If nData = True Then
                                    YsChange = False : LeaveRow(CurrentRecord, False, False)
                                End If
                                If LeaveFocus = True Then LeaveFocus = False
                                Exit Sub
                            End If
                            ' For other rows a pending edit goes to LeaveRow with LeaveFocus held
                            ' True for the call.
                            If YsChange = True Then
                                LeaveFocus = True
                                YsChange = False
                                LeaveRow(CurrentRecord, False, False)
                                If LeaveFocus = True Then LeaveFocus = False
                            End If
                            Exit Sub
                    End Select
                End With
            ' On the PRN and insulin sheets, only leaving "명칭" does anything: SetPrnDate runs for
            ' that row.
            Case "PRN"
                With PrescriptionSpread.ActiveSheet
                    Dim GetCol = Function(colName As String) .Columns(colName).Index
                    '1999/11/10추가
                    Select Case e.Column
                        Case GetCol("명칭")
                            SetPrnDate(PrescriptionSpread, e.Row)
                    End Select
                End With
            Case "인슐린처방"
                With PrescriptionSpread.ActiveSheet
                    Dim GetCol = Function(colName As String) .Columns(colName).Index
                    '1999/11/10추가
                    Select Case e.Column
                        Case GetCol("명칭")
                            SetPrnDate(PrescriptionSpread, e.Row)
                    End Select
                End With
        End Select
    End Sub


End Class
