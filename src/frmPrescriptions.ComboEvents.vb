' Handles combo-box events on the prescription spread and checks whether a row's total quantity
' may be repeated. When a combo closes on the "진료내역" sheet's "G" column, or a "G" selection
' changes, the row is re-read and pushed back through guChange or SprInput, and then
' LeaveRow(CurrentRecord) runs. On "코드" the handler forwards to sprCb_DialogKey. In Hanbang mode,
' choosing a "혈" value fills the next "혈" cells from hySkSeek. ChongtoCheck returns an error
' message, or Nothing when the row passes.
Option Strict Off
Option Explicit On
Imports cspModCommon
Imports cspModComSpread
Imports ComPublic.Prescription.Models

Partial Public Class frmPrescriptions
	Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Runs when a combo editor closes. The cell is always turned back into a plain text cell
    ''' first, whatever the sheet or column, so the combo editor does not stay on that cell.
    ''' </summary>
    Private Sub sprCb_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles PrescriptionSpread.ComboCloseUp
        Dim Sheet As FarPoint.Win.Spread.SheetView
        Sheet = PrescriptionSpread.ActiveSheet
        Sheet.Cells(e.Row, e.Column).CellType = New FarPoint.Win.Spread.CellType.TextCellType
        Select Case Sheet.SheetName
            ' The "G" block below runs only for "진료내역". The "코드" block further down applies to all
            ' three sheets.
            Case "진료내역", "인슐린처방", "PRN"
                If Sheet.SheetName = "진료내역" Then
                    If e.Column = Sheet.Columns("G").Index Then
                        Dim CodeX = NumFormat(Sheet.Cells(e.Row, Sheet.Columns("코드").Index).Value)
                        If CodeX = "" Then Exit Sub

                        Dim tGbn As String
                        ' Only the first character of the "G" cell counts. For example, "1 xxx"
                        ' gives "1". "M" stops processing, and a blank value becomes "0".
                        tGbn = Strings.Left(Trim(Sheet.Cells(e.Row, Sheet.Columns("G").Index).Value), 1)
                        If tGbn = "M" Then Exit Sub
                        If Trim(tGbn) = "" Then tGbn = "0"

                        Dim YeSilsu = Trim(Sheet.Cells(e.Row, Sheet.Columns("예").Index).Value)
                        ' The quantities are read through NumericV with 0 as the second argument,
                        ' then converted to Double.
                        Dim Js = Convert.ToDouble(NumericV(Sheet.Cells(e.Row, Sheet.Columns("일투").Index), 0))
                        Dim Hs = Convert.ToDouble(NumericV(Sheet.Cells(e.Row, Sheet.Columns("D").Index), 0))
                        Dim Ts = Convert.ToDouble(NumericV(Sheet.Cells(e.Row, Sheet.Columns("총").Index), 0))

                        Dim YongBup = Trim(Sheet.Cells(e.Row, Sheet.Columns("용법").Index).Value)
                        Dim gsChk As String = IIf(Sheet.Cells(e.Row, Sheet.Columns("검").Index).Value = True, "Y", "")

                        Dim PriChk = Trim(Sheet.Cells(e.Row, Sheet.Columns("I/II").Index).Value)

                        Dim Dup As Integer
                        Dup = Convert.ToInt32(NumericV(Sheet.Cells(e.Row, Sheet.Columns("Dup").Index), 0))
                        Dim AutoSeq As Double
                        AutoSeq = Convert.ToDouble(NumericV(Sheet.Cells(e.Row, Sheet.Columns("Auto").Index), 0))

                        Dim Gagam As String = ""
                        Dim GagamCode As String = ""
                        Dim GagamGijun As String = ""

                        ' In Hanbang mode each "혈" cell is passed through Get_Hyul. Outside
                        ' Hanbang, the row is recoloured from CurrentRecord.Weibgu instead.
                        If Hanbang Then
                            Dim ggChk = Strings.Left(Sheet.Cells(e.Row, Sheet.Columns("가감").Index).Value, 1)
                            Dim ggCode = Trim(Sheet.Cells(e.Row, Sheet.Columns("가감코드").Index).Value)
                            Dim chimChk = Strings.Left(Sheet.Cells(e.Row, Sheet.Columns("가감").Index).Value, 1)
                            Dim Gu1X = Trim(Sheet.Cells(e.Row, Sheet.Columns("혈1").Index).Value)
                            Call Get_Hyul(Gu1X, "", Gagam)
                            Dim Gu2X = Trim(Sheet.Cells(e.Row, Sheet.Columns("혈2").Index).Value)
                            Call Get_Hyul(Gu2X, "", GagamCode)
                            Dim Gu3X = Trim(Sheet.Cells(e.Row, Sheet.Columns("혈3").Index).Value)
                            Call Get_Hyul(Gu3X, "", GagamGijun)
                        Else
                            SelfColorSet(PrescriptionSpread, Sheet.SheetName, CurrentRecord.Weibgu, e.Row)
                        End If
                        ' Ts is narrowed with CInt, which rounds half to even. For example, a
                        ' total of 2.5 reaches guChange as 2, and 3.5 reaches it as 4.
                        guChange(CodeX, e.Row, tGbn, Js, CInt(Ts), PriChk)
                        ' LeaveRow runs after guChange so it works on the updated row. YsChange is
                        ' then cleared, and the method exits before the "코드" check.
                        LeaveRow(CurrentRecord)
                        YsChange = False
                        Exit Sub
                    End If
                End If

                If e.Column = Sheet.Columns("코드").Index Then
                    Dim newVal = e.EditingControl.Text
                    ' Blank text and text starting with "." are ignored. Any other text, such as
                    ' "ab", raises a synthetic Enter DialogKey, so the search runs as if the user
                    ' had pressed Enter in the cell.
                    If Not String.IsNullOrWhiteSpace(newVal) AndAlso Not newVal.StartsWith(".") Then
                        ' 수가명 또는 코드 검색하는 도움말 호출
                        Dim args = New FarPoint.Win.Spread.DialogKeyEventArgs(Keys.Enter, True)
                        sprCb_DialogKey(PrescriptionSpread, args)
                    End If
                End If

        End Select

' Reached only when none of the Exit Sub statements above has fired.
EndCode:
        Sheet = Nothing
    End Sub

    ''' <summary>
    ''' Acts only on sheet index 0, and only in Hanbang mode. The "진料내역" sheet is fetched by name
    ''' rather than through ActiveSheet.
    ''' </summary>
    Private Sub sprCb_ComboSelChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles PrescriptionSpread.ComboSelChange
        Select Case PrescriptionSpread.ActiveSheetIndex
            Case 0
                Dim Sheet As FarPoint.Win.Spread.SheetView
                Sheet = PrescriptionSpread.Sheets("진료내역")

                If Hanbang Then
                    Select Case e.Column
                        Case Sheet.Columns("혈1").Index, Sheet.Columns("혈2").Index, Sheet.Columns("혈3").Index
                            Dim combobox = CType(e.EditingControl, GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxEditingControl)
                            Dim Hyul = Trim(combobox.SelectedValue)
                            ' The editor text becomes "name     |     value" when a value is
                            ' selected. Clearing the selection blanks the text and stops here.
                            combobox.Text = IIf(Hyul <> "", combobox.Text & "     |     " & Hyul, "")

                            If Hyul = "" Then Exit Sub

                            ' The hySkSeek result is split on tabs. Index 0 is skipped because seq
                            ' is raised before its first use. The loop walks from the edited
                            ' column to the "혈3" column and stops once seq passes the last index.
                            ' For example, three tab parts (max 2) chosen in "혈1" write part 1
                            ' into "혈1" and part 2 into "혈2", and leave "혈3" untouched.
                            Dim HySeq As String() = Split(hySkSeek(Hyul), vbTab)
                            Dim max = UBound(HySeq) 'Gu1, Gu2, Gu3
                            Dim seq As Integer = 0
                            For c = e.Column To Sheet.Columns("혈3").Index
                                seq = seq + 1
                                If seq > max Then Exit For

                                Dim hr = hyulNameSeek(HySeq(seq))
                                Sheet.Cells(e.Row, c).Value = hr & "     |     " & HySeq(seq)
                            Next

                        ' A "가감" or "침술" change needs no recalculation beyond LeaveRow.
                        Case Sheet.Columns("가감").Index, Sheet.Columns("침술").Index
                            Call LeaveRow(CurrentRecord)
                        Case Sheet.Columns("G").Index
                            Dim CodeX = NumFormat(Sheet.Cells(e.Row, Sheet.Columns("코드").Index).Value)
                            If CodeX = "" Then Exit Sub

                            Dim GagamGijun As String
                            Dim GagamCode As String

                            Dim tGbn As String
                            GagamGijun = Strings.Left(Sheet.Cells(e.Row, Sheet.Columns("가감").Index).Value, 1)
                            GagamCode = Trim(Sheet.Cells(e.Row, Sheet.Columns("가감코드").Index).Value)

                            ' Unlike the close-up handler, tGbn here is the whole trimmed value,
                            ' so only a cell holding exactly "M" stops processing.
                            tGbn = Trim(Sheet.Cells(e.Row, Sheet.Columns("G").Index).Value)
                            If tGbn = "M" Then Exit Sub
                            If tGbn = "" Then tGbn = "0"

                            Dim YeSilsu = Trim(Sheet.Cells(e.Row, Sheet.Columns("예").Index).Value)
                            Dim ChimChk As String
                            ChimChk = Strings.Left(Sheet.Cells(e.Row, Sheet.Columns("침술").Index).Value, 1)

                            Dim Gu1X As String
                            Dim Gu1 As String

                            Dim Gu2X As String
                            Dim Gu2 As String

                            Dim Gu3X As String
                            Dim Gu3 As String

                            ' Each Gu starts as the raw cell text and is then passed as the third
                            ' argument of Get_Hyul. The resulting values go to SprInput as hyul1
                            ' to hyul3.
                            Gu1 = Trim(Sheet.Cells(e.Row, Sheet.Columns("혈1").Index).Value)
                            Gu2 = Trim(Sheet.Cells(e.Row, Sheet.Columns("혈2").Index).Value)
                            Gu3 = Trim(Sheet.Cells(e.Row, Sheet.Columns("혈3").Index).Value)
                            Gu1X = Trim(Sheet.Cells(e.Row, Sheet.Columns("혈1").Index).Value)
                            Call Get_Hyul(Gu1X, "", Gu1)
                            Gu2X = Trim(Sheet.Cells(e.Row, Sheet.Columns("혈2").Index).Value)
                            Call Get_Hyul(Gu2X, "", Gu2)
                            Gu3X = Trim(Sheet.Cells(e.Row, Sheet.Columns("혈3").Index).Value)
                            Call Get_Hyul(Gu3X, "", Gu3)
                            Dim Js As Double
                            Dim Hs As Integer
                            Dim Ts As Integer
                            Dim YongBup As String
                            Dim gsChk As String
                            Dim YuhyungSang As String
                            Dim YuhyungHangmok As String
                            Dim Dup As Integer
                            Dim AutoSeq As Double
                            Dim tgu4 As String

                            Js = Convert.ToDouble(NumericV(Sheet.Cells(e.Row, Sheet.Columns("일투").Index), 0))
                            Hs = Convert.ToInt32(NumericV(Sheet.Cells(e.Row, Sheet.Columns("D").Index), 0))
                            Ts = Convert.ToInt32(NumericV(Sheet.Cells(e.Row, Sheet.Columns("총").Index), 0))

                            YongBup = Trim(Sheet.Cells(e.Row, Sheet.Columns("용법").Index).Value)
                            gsChk = IIf(Sheet.Cells(e.Row, Sheet.Columns("검").Index).Value = True, "Y", "")
                            YuhyungSang = Trim(Sheet.Cells(e.Row, Sheet.Columns("항").Index).Value)
                            YuhyungHangmok = Trim(Sheet.Cells(e.Row, Sheet.Columns("목").Index).Value)
                            Dup = Convert.ToInt32(NumericV(Sheet.Cells(e.Row, Sheet.Columns("Dup").Index), 0))
                            AutoSeq = Convert.ToDouble(NumericV(Sheet.Cells(e.Row, Sheet.Columns("Auto").Index), 0))
                            ' tgu4 is the first character of "oGu", with blank treated as "0". It
                            ' serves as the row's previous "G" value, both for the guard below and
                            ' for reverting the cell.
                            tgu4 = Strings.Left(Sheet.Cells(e.Row, Sheet.Columns("oGu").Index).Value, 1)
                            If Trim(tgu4) = "" Then tgu4 = "0"

                            If Hanbang AndAlso (PGNAME = "한방진료실" Or PGNAME = "한방수납등록" Or PGNAME = "병동등록") Then
                                ' All conditions are joined with non-short-circuit And, so every
                                ' operand is evaluated. Ymd is compared as a string, which matches
                                ' numeric order only for fixed-width digit strings. The check
                                ' Trim(tgu4) < "1" lets "0" through but not "1". The last
                                ' condition limits the guard to rows whose "G" value actually
                                ' changed.
                                If UCase(WSREC.UseChuna) = "Y" AndAlso BaseListData.연동관련.한방추나요법 And
                                    WSREC.HanbangYn And
                                    (Trim(CurrentRecord.Yuhyung) = "04" Or Trim(CurrentRecord.Yuhyung) = "05" Or Trim(CurrentRecord.Yuhyung) = "07") And
                                    Trim(CurrentRecord.Ymd) >= "20190408" And
                                    Trim(YuhyungSang) = "04" And (Trim(YuhyungHangmok) = "53" Or Trim(YuhyungHangmok) = "54") And
                                    CurrentRecord.Auto > 0 And AutoSeq > 0 And Trim(tgu4) < "1" And
                                    Trim(tGbn) <> Trim(tgu4) Then
                                    ' If IsSubmit reports true, a message is shown and the "G"
                                    ' cell is restored to tgu4. The method then exits, so SprInput
                                    ' and LeaveRow are skipped for this change.
                                    If ChunalistRepository.IsSubmit(CLng(CurrentRecord.Auto), CLng(AutoSeq), CurrentRecord.Saup, CurrentRecord.Ymd) Then
                                        Msg("심평원에 제출된 추나요법이 존재합니다.!!" & vbCrLf & vbCrLf & "변경할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                                        Sheet.Cells(e.Row, Sheet.Columns("G").Index).Value = tgu4
                                        Exit Sub
                                    End If
                                End If
                            End If

                            ' reRead is True and orderChk is "N". The 가감 basis, 가감 code, 침술 flag
                            ' and the three Get_Hyul results go with the row quantities.
                            SprInput(New SprInputDto With {
                                .ysCode = CodeX,
                                .row = e.Row,
                                .orderChk = "N",
                                .chongto = Ts,
                                .ilto = Js,
                                .haesu = Hs,
                                .yongbup = YongBup,
                                .yewe = YeSilsu,
                                .gu = tGbn,
                                .reRead = True,
                                .gsChk = gsChk,
                                .dup = Dup,
                                .jyAuto = AutoSeq,
                                .basis = GagamGijun,
                                .seCode = GagamCode,
                                .chim = ChimChk,
                                .hyul1 = Gu1,
                                .hyul2 = Gu2,
                                .hyul3 = Gu3
                            })

                            LeaveRow(CurrentRecord)
                    End Select
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns a message when the row's total may not be repeated, and Nothing otherwise, so
    ''' callers can treat Nothing as a pass.
    ''' </summary>
    Private Function ChongtoCheck(Row As Integer, Chongto As String) As String
        Dim Sheet = PrescriptionSpread.ActiveSheet
        Dim Code = Trim(Sheet.Cells(Row, Sheet.Columns("코드").Index).Value)
        Dim gm = Trim(Sheet.Cells(Row, Sheet.Columns("명칭").Index).Value)
        Dim Auto = Convert.ToInt32(NumericV(Sheet.Cells(Row, Sheet.Columns("Auto").Index), 0))
        ' Dashes are removed from OrderDay so it can be compared with CurrentRecord.Ymd as a plain
        ' digit string.
        Dim OrderDay = Replace(Trim(Sheet.Cells(Row, Sheet.Columns("OrderDay").Index).Value), "-", "")
        Dim OrderChongto As String
        ' Val turns a blank or non-numeric cell into 0. The result is stored as a string and
        ' converted back with CDbl below.
        OrderChongto = Val(CellX(Sheet, Row, "OrderChongto").Value)
        Dim Tg As String
        Tg = Trim(CellX(Sheet, Row, "퇴원약").Value)
        Dim pChongto As String
        pChongto = Val(CellX(Sheet, Row, "pChongto").Value)

        ' The check applies only when setting Setup153 is "Y", Weibgu is "1", the row has an Auto
        ' value, OrderDay is set and the requested total is greater than 1. A total of 1 always
        ' passes.
        If UCase(WSREC.Setup153) = "Y" And Trim(CurrentRecord.Weibgu) = "1" And Auto > 0 And Trim(OrderDay) <> "" And Val(Chongto) > 1 Then
            If Trim(CurrentRecord.Ymd) <> Trim(OrderDay) Then
                ' OrderDay goes through Val and is formatted with "0000-00-00". For example,
                ' 12345678 is shown as "1234-56-78".
                ChongtoCheck = Code & "(" & gm & ")는 " & Format(Val(OrderDay), "0000-00-00") & "에 처방된 오더입니다.!!" & vbCrLf & " 이 코드는 처방반복 할 수 없습니다.!!" & vbCrLf & " 차일로 이동후 처방해야 합니다.!!"
                Exit Function
            Else
                ' On the same day, the row is refused when its order total is above 1, "퇴원약" is
                ' not "1" and pChongto is below 2.
                If Auto > 0 AndAlso CDbl(OrderChongto) > 1 AndAlso Tg <> "1" AndAlso CDbl(pChongto) < 2 Then
                    ChongtoCheck = Code & "(" & gm & ")는 " & "반복 처방된 오더입니다.!!" & vbCrLf & " 이 코드는 처방반복 할 수 없습니다.!!"
                    Exit Function
                End If
            End If
        End If
        Sheet = Nothing
        ' Reached only when no rule above produced a message.
        ChongtoCheck = Nothing
    End Function

End Class
