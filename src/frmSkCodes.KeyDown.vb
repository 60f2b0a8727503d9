' Handles keyboard entry and navigation on the two-sheet SkSpread grid, and provides the code
' lookup helpers that entry relies on. On sheet 0, Enter in the code column runs LookupSkCode,
' which wraps its arguments in a CBSKDto for CBSK and hands back the resulting code; LeaveRow and
' a focus move follow. Enter in the special-code column runs skLeaveRow and advances to the next
' row. Sheet 1 holds date, time and value columns, and the current time is filled in when those
' cells are empty. The DialogKey and KeyDown handlers repeat the same Enter logic, and both read
' the current record through Public_Main.JR.
Option Explicit On

Imports System.Data.SqlClient
Imports System.Text
Imports cspControls
Imports cspModCommon.clsSpread
Imports cspModCommon.modCommon
Imports cspModCommon.modLib
Imports cspModels
Imports cspModels.Cs2002
Imports cspModels.cs1003
Imports cspModels.Cs2005
Imports cspModels.Cs6001
Imports Utils
Imports ComPlusLib.ComPlusLib
Imports ComPublic.clsCommon.clsCommon
Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure.CalculatedStructure
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon.jsModCommon.jsModCommon
Imports FarPoint.Win.Spread
Imports ComPublic.frmPrescription
Imports GrapeCity.Win.Spread.InputMan.CellType
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports cspAI.ApiClaud
Imports cspModels.ExtensionMethod
Imports System.Linq
Imports AutoIt


Partial Public Class frmSkCodes
    Inherits UserControl

    ''' <summary>
    ''' Routes keys pressed on the first two sheets by the active column. Besides Enter, this
    ''' handler also covers Delete, Insert and F5, and it applies a stricter test before opening a
    ''' name combo. Any sheet beyond index 1 is ignored.
    ''' </summary>
    Private Sub sprCBSk_DialogKey(sender As Object, e As DialogKeyEventArgs) Handles SkSpread.DialogKey
        Dim JR As jrRecord = Public_Main.JR
        With SkSpread
            If .ActiveSheetIndex <= 1 Then
                With .ActiveSheet
                    Dim nRow As Integer
                    Dim nCol As Integer
                    nRow = .ActiveRowIndex
                    nCol = .ActiveColumnIndex

                    ' Columns are matched by key rather than by position, so each Case below
                    ' follows its column even if the column order changes.
                    Dim ColInfo = Function(key As String) .Columns(key).Index

                    Select Case SkSpread.ActiveSheetIndex
                        Case 0
                            Select Case e.KeyCode
                                Case Keys.Enter
                                    Dim Chart As String = JR.Chart
                                    ' Enter is refused with a message when no chart number is
                                    ' loaded, unless batch-order mode is on.
                                    If IsBatchOrder = False AndAlso Chart = "" Then
                                        Msg("차트번호를 확인하세요.!!")
                                        Exit Sub
                                    End If

                                    Dim Schedule As String
                                    Schedule = Format(Public_Main.Schedule, "yyyyMMdd")

                                    ' txtTemp keeps the raw trimmed code text; it is reused in the
                                    ' 명칭 case to tell whether the row has no code yet.
                                    Dim txtTemp As String = Trim(CType(.Cells(nRow, ColInfo("코드")).Value, String))
                                    Dim Code As String = UCase(txtTemp)
                                    Dim SkMyung As String = Trim(CType(.Cells(nRow, .Columns("명칭").Index).Value, String))
                                    ' These values are passed to skLeaveRow: the start date text
                                    ' with dashes removed, the first character of 상, and at most
                                    ' the first four characters of the special code.
                                    Dim Ilja As String = Replace(.Cells(nRow, ColInfo("개시일자")).Text, "-", "")
                                    Dim sangil As String = Strings.Left(Trim(CType(.Cells(nRow, ColInfo("상")).Value, String)), 1)
                                    Dim SpecialCode As String = Strings.Left(Trim(CType(.Cells(nRow, ColInfo("특정기호")).Value, String)), 4)
                                    Select Case nCol
                                        Case ColInfo("코드")
                                            ' The code is written back uppercased before the
                                            ' lookup, and an empty code stops here with focus left
                                            ' in place.
                                            .Cells(nRow, ColInfo("코드")).Value = UCase(Code)
                                            If Trim(Code) = "" Then Exit Sub
                                            ' reLoad is passed as True when the row already shows
                                            ' a name, and as False for a row that has no name yet.
                                            If Trim(Trim(CType(.Cells(nRow, ColInfo("명칭")).Value, String))) <> "" Then
                                                LookupSkCode(Code, nRow, False, True)
                                            Else
                                                LookupSkCode(Code, nRow, False, False)
                                            End If
                                            ' The cell is read again because the lookup may have
                                            ' replaced or cleared the code. LeaveRow runs only for
                                            ' a code that survives, and an empty result returns
                                            ' focus to the code column.
                                            Code = Trim(CType(.Cells(nRow, ColInfo("코드")).Value, String))
                                            '2021 02 01
                                            If Trim(Code) <> "" Then
                                                LeaveRow()
                                            End If

                                            '2020-06-11 요청건 : 약재마스터도 코드입력시 명칭선택으로 이동
                                            If Trim(Code) = "" Then
                                                .SetActiveCell(nRow, ColInfo("코드"))
                                            Else
                                                ' skNameComboSet always puts a blank item first, so
                                                ' a combo it built with more than two items offers
                                                ' at least two names. In that case the list is
                                                ' opened with Alt+Down sent through AutoItX, and
                                                ' handling stops so the user can pick one.
                                                If TypeOf .Cells(nRow, ColInfo("명칭")).CellType Is GcComboBoxCellType AndAlso CType(.Cells(nRow, ColInfo("명칭")).CellType, GcComboBoxCellType).Items.Count > 2 Then
                                                    .SetActiveCell(nRow, ColInfo("명칭"))
                                                    AutoItX.Send("!{Down}", 0)
                                                    Exit Sub
                                                ElseIf KeyEnter_SelectDown Or JR.Weibgu = "2" Then
                                                    LastFocus()
                                                Else
                                                    .SetActiveCell(nRow, ColInfo("P"))
                                                End If
                                            End If
                                        Case ColInfo("명칭"), ColInfo("P")
                                            ' This applies only when the code cell is empty and
                                            ' the cursor is on 명칭. The typed name is searched for
                                            ' the visit date, and any matches are offered in a
                                            ' combo that opens at once; with no matches, Enter
                                            ' falls through to the normal move.
                                            If txtTemp = "" AndAlso nCol = .Columns("명칭").Index Then
                                                Dim tempList As List(Of SkNamesModel) = SkNamesData.GetList_Search(JR.Ymd, SkMyung, "skn_code, skn_kormyung, skn_engmyung")
                                                If tempList.Count > 0 Then
                                                    Dim cboCell As GcComboBoxCellType = SkNamesData.GetComboCell_FromList(tempList)
                                                    .Cells(nRow, nCol).CellType = cboCell

                                                    AutoItX.Send("!{Down}", 0)

                                                    Exit Sub
                                                End If
                                            End If


                                            If KeyEnter_SelectDown Then
                                                LastFocus()
                                            Else
                                                .SetActiveCell(nRow, nCol + 1)
                                            End If
                                        Case ColInfo("개시일자"), ColInfo("결"), ColInfo("상")
                                            .SetActiveCell(nRow, ColInfo("특정기호"))
                                        Case ColInfo("과")
                                            ' The value is normalised to two digits: "3" becomes
                                            ' "03", while text that Val cannot read, such as "ab",
                                            ' becomes "00".
                                            .Cells(nRow, ColInfo("과")).Value = Format(Val(.Cells(nRow, ColInfo("과")).Value), "00")
                                            .SetActiveCell(nRow, nCol + 1)
                                        Case ColInfo("특정기호")
                                            ' This is the last entry column. skLeaveRow finishes
                                            ' the row with the values read above, and LeaveRow
                                            ' follows only if SkChange is set and the code cell is
                                            ' still filled.
                                            skLeaveRow(Code, nRow, Ilja, SpecialCode, sangil)
                                            '2021 02 01
                                            If SkChange AndAlso Trim(CType(.Cells(nRow, ColInfo("코드")).Value, String)) <> "" Then
                                                LeaveRow()
                                            End If
                                            ' Rows are added in blocks of 100 so the move to the
                                            ' next row stays in range; for example, 10 rows with
                                            ' the cursor on row 9 become 110.
                                            If nRow + 1 >= .RowCount Then .RowCount += 100
                                            .SetActiveCell(nRow + 1, 0)
                                    End Select
                                Case Keys.Delete
                                    ' Delete removes a row only when pressed in the code column,
                                    ' and it does so through 줄지우기_Click.
                                    If nCol = ColInfo("코드") Then
                                        줄지우기_Click(Nothing, Nothing)
                                    End If
                                Case Keys.Insert
                                    ' Insert adds a blank row at the cursor and pushes the current
                                    ' row down, but it is ignored on a row without a code.
                                    If Trim(CType(.Cells(nRow, ColInfo("코드")).Value, String)) = "" Then Exit Sub
                                    .Rows.Add(nRow, 1)
                                Case Keys.F5
                                    ' F5 returns focus to the prescription form, trying sgc_JinRyo
                                    ' first and falling back to sprCB if that call throws.
                                    Try
                                        Public_Main.frmPrescription.sgc_JinRyo.Focus()
                                    Catch
                                        Public_Main.frmPrescription.sprCB.Focus()
                                    End Try
                            End Select

                        Case 1

                            Select Case e.KeyCode
                                Case Keys.Enter
                                    Select Case nCol
                                        Case ColInfo("검사일자")    '20140507
                                            ' Only the first row gets an automatic timestamp,
                                            ' written into both date and time, when its date is
                                            ' blank; focus then moves two columns to the right.
                                            If (nRow = 0 And Trim(.Cells(nRow, ColInfo("검사일자")).Text) = "") Then
                                                .Cells(nRow, ColInfo("검사일자")).Value = Date.Now
                                                .Cells(nRow, ColInfo("시간")).Value = Date.Now
                                            End If
                                            .SetActiveCell(nRow, nCol + 2)
                                        Case ColInfo("시간")
                                            ' An empty time is filled with the current time, and
                                            ' focus stays on this column.
                                            If .Cells(nRow, ColInfo("시간")).Text = "" Then
                                                .Cells(nRow, ColInfo("시간")).Value = Date.Now
                                            End If
                                        ' Enter on UserName does nothing.
                                        Case ColInfo("UserName")
                                        Case Else

                                            ' The next column's Tag decides the move. A blank or
                                            ' "UserName" tag ends the entry columns, so focus
                                            ' wraps to 검사일자 on the next row, adding one row if
                                            ' needed; any other tag moves focus one column right.
                                            Dim sTemp As String = Trim(CType(.Columns(nCol + 1).Tag, String))

                                            If sTemp = "" Or sTemp = "UserName" Then
                                                If nRow + 1 >= .RowCount Then .RowCount += 1
                                                .SetActiveCell(nRow + 1, ColInfo("검사일자"))
                                            Else
                                                .SetActiveCell(nRow, nCol + 1)
                                            End If
                                    End Select
                                Case Keys.Delete    '20190725 해당줄 지우기
                                    ' On sheet 1, Delete hides the row instead of removing it, so
                                    ' the row's cells stay in the sheet.
                                    .Rows(nRow).Visible = False


                                Case Keys.Insert
                                    ' Insert adds a row at the cursor when the sheet has no rows
                                    ' or when the current row has a date.
                                    If .RowCount = 0 OrElse Trim(CType(.Cells(nRow, ColInfo("검사일자")).Value, String)) <> "" Then
                                        .AddRows(nRow, 1)
                                    End If

                            End Select

                    End Select


                End With
            End If


        End With

    End Sub

    ''' <summary>
    ''' Repeats the Enter handling of sprCBSk_DialogKey for the same two sheets, with these
    ''' differences: it handles no Delete, Insert or F5 keys, and any combo in 명칭 opens its list
    ''' whatever its item count. It also has no KeyEnter_SelectDown or Weibgu branch, and Enter on
    ''' 명칭 or P simply moves one column right.
    ''' </summary>
    Private Sub sprCBSk_KeyDown(sender As Object, e As KeyEventArgs) Handles SkSpread.KeyDown
        With SkSpread
            Dim JR As jrRecord = Public_Main.JR
            If .ActiveSheetIndex <= 1 Then
                With .ActiveSheet
                    Dim nRow As Integer
                    Dim nCol As Integer
                    nRow = .ActiveRowIndex
                    nCol = .ActiveColumnIndex

                    Dim ColInfo = Function(key As String) .Columns(key).Index

                    Select Case SkSpread.ActiveSheetIndex
                        Case 0
                            Select Case e.KeyCode
                                Case Keys.Enter
                                    Dim Chart As String = JR.Chart
                                    If IsBatchOrder = False AndAlso Chart = "" Then
                                        Msg("차트번호를 확인하세요.!!")
                                        Exit Sub
                                    End If
                                    Dim Schedule As String
                                    Schedule = Format(Public_Main.Schedule, "yyyyMMdd")

                                    Dim Code As String = UCase(Trim(.Cells(nRow, ColInfo("코드")).Value))
                                    Dim Ilja As String = Replace(.Cells(nRow, ColInfo("개시일자")).Text, "-", "")
                                    Dim sangil As String = Strings.Left(Trim(.Cells(nRow, ColInfo("상")).Value), 1)
                                    Dim SpecialCode As String = Strings.Left(Trim(.Cells(nRow, ColInfo("특정기호")).Value), 4)
                                    Select Case nCol
                                        Case ColInfo("코드")
                                            .Cells(nRow, ColInfo("코드")).Value = UCase(Code)
                                            If Trim(Code) = "" Then Exit Sub
                                            If Trim(Trim(.Cells(nRow, ColInfo("명칭")).Value)) <> "" Then
                                                LookupSkCode(Code, nRow, False, True)
                                            Else
                                                LookupSkCode(Code, nRow, False, False)
                                            End If
                                            Code = UCase(.Cells(nRow, ColInfo("코드")).Value)
                                            '2021 02 01
                                            If Trim(Code) <> "" Then
                                                LeaveRow()
                                            End If

                                            '2020-06-11 요청건 : 약재마스터도 코드입력시 명칭선택으로 이동
                                            If Trim(Code) = "" Then
                                                .SetActiveCell(nRow, ColInfo("코드"))
                                            Else
                                                If Not .Cells(nRow, ColInfo("명칭")).CellType Is Nothing AndAlso TypeOf .Cells(nRow, ColInfo("명칭")).CellType Is GcComboBoxCellType Then
                                                    .SetActiveCell(nRow, ColInfo("명칭"))
                                                    AutoItX.Send("!{Down}", 0)
                                                    Exit Sub
                                                Else
                                                    .SetActiveCell(nRow, ColInfo("P"))
                                                End If
                                            End If
                                        Case ColInfo("명칭")
                                            .SetActiveCell(nRow, nCol + 1)
                                        Case ColInfo("P")
                                            .SetActiveCell(nRow, nCol + 1)
                                        Case ColInfo("개시일자"), ColInfo("결"), ColInfo("상")
                                            .SetActiveCell(nRow, ColInfo("특정기호"))
                                        Case ColInfo("과")
                                            .Cells(nRow, ColInfo("과")).Value = Format(Val(.Cells(nRow, ColInfo("과")).Value), "00")
                                            .SetActiveCell(nRow, nCol + 1)
                                        Case ColInfo("특정기호")
                                            skLeaveRow(Code, nRow, Ilja, SpecialCode, sangil)
                                            '2021 02 01
                                            If SkChange AndAlso Trim(.Cells(nRow, ColInfo("코드")).Value) <> "" Then
                                                LeaveRow()
                                            End If
                                            If nRow + 1 >= .RowCount Then .RowCount += 100
                                            .SetActiveCell(nRow + 1, 0)
                                    End Select
                            End Select

                        Case 1

                            Select Case e.KeyCode
                                Case Keys.Enter
                                    Select Case nCol
                                        Case ColInfo("검사일자")    '20140507
                                            If (nRow = 0 And Trim(.Cells(nRow, ColInfo("검사일자")).Text) = "") Then
                                                .Cells(nRow, ColInfo("검사일자")).Value = Date.Now
                                                .Cells(nRow, ColInfo("시간")).Value = Date.Now
                                            End If
                                            .SetActiveCell(nRow, nCol + 2)
                                        Case ColInfo("시간")
                                            If .Cells(nRow, ColInfo("시간")).Text = "" Then
                                                .Cells(nRow, ColInfo("시간")).Value = Date.Now
                                            End If
                                        Case ColInfo("UserName")
                                        Case Else
                                            Dim sTemp As String = Trim(CType(.Columns(nCol + 1).Tag, String))
                                            If sTemp = "" Or sTemp = "UserName" Then
                                                If nRow + 1 >= .RowCount Then .RowCount += 1
                                                .SetActiveCell(nRow + 1, ColInfo("검사일자"))
                                            Else
                                                .SetActiveCell(nRow, nCol + 1)
                                            End If
                                    End Select

                            End Select
                    End Select

                End With
            End If
        End With

    End Sub

    ''' <summary>
    ''' Inserts an empty row at the given index on sheet 0 and fills it through CBSK with the given
    ''' code and the special code S027; the other CBSKDto fields keep their defaults.
    ''' </summary>
    Public Sub AddSk(skCode As String, row As Integer)
        SkSpread.Sheets(0).AddRows(row, 1)
        CBSK(New CBSKDto With {.Code = skCode, .Row = row, .SpecialCode = "S027"})
    End Sub

    ''' <summary>
    ''' Finds the patient's nmsgdis records whose start–end range covers the visit date and decides
    ''' the result from their ndis_index values. For index "4" it returns True only when
    ''' VCodeOneMatching gives V193; for indexes 2, 5, 9, E or F it returns True only when
    ''' VCodeOneMatching gives any other value. Records with other indexes are skipped, and the
    ''' first record that meets its test wins. Because SpecialCode is ByRef, it keeps the last value
    ''' computed even when the result is False, and it stays unchanged when no record has a checked
    ''' index.
    ''' </summary>
    Private Function chkNdisWithSpecialCode(JR As jrRecord, Code As String, ByRef SpecialCode As String) As Boolean
        Dim Ymd As String = JR.Ymd
        ' The visit date is passed as the @Ymd parameter, while the resident number is embedded in
        ' the text through Encryptsql.
        Dim sql = $" SELECT ndis_index FROM nmsgdis 
             WHERE ndis_jumin = {Encryptsql(JR.Jumin)} 
             AND (@Ymd BETWEEN ndis_symd AND ndis_eymd) "
        Dim listndis = DpQuery(Of Nmsgdis)(DbConnection, sql, New With {.Ymd = Ymd}, "cs2002")

        If listndis.Count > 0 Then
            For Each ndis In listndis
                If ndis.Index = "4" Then
                    SpecialCode = VCodeOneMatching(JR, Code)
                    If SpecialCode = "V193" Then Return True
                ElseIf {"2", "5", "9", "E", "F"}.Contains(ndis.Index) Then
                    SpecialCode = VCodeOneMatching(JR, Code)
                    If SpecialCode <> "V193" Then Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Packs the arguments into a CBSKDto and runs CBSK, then copies dto.Code back into the ByRef
    ''' Code so the caller sees the code CBSK settled on.
    ''' </summary>
    Public Sub LookupSkCode(ByRef Code As String, ByVal Row As Integer, ByVal jSkchk As Boolean, ByVal reLoad As Boolean, ByVal DupChk As Boolean, ByVal skMyung As String, ByVal skMyung2 As String, specialCode As String)
        Dim dto As New CBSKDto With {.Code = Code, .Row = Row, .JSkChk = jSkchk, .Reload = reLoad, .DupChk = DupChk, .SkMyung = skMyung, .SkMyung2 = skMyung2, .SpecialCode = specialCode}
        CBSK(dto)
        Code = dto.Code
    End Sub

    ''' <summary>
    ''' This shorter overload is the one the key handlers use; it passes Nothing as the special
    ''' code.
    ''' </summary>
    Public Sub LookupSkCode(ByRef Code As String, ByVal Row As Integer, ByVal jSkchk As Boolean, Optional ByVal reLoad As Boolean = False, Optional ByVal DupChk As Boolean = False,
Optional ByVal skMyung As String = "", Optional ByVal skMyung2 As String = "")
        LookupSkCode(Code, Row, jSkchk, reLoad, DupChk, skMyung, skMyung2, Nothing)
    End Sub

    ''' <summary>
    ''' Creates clsSeek from cspSeek.dll at run time and calls skChangeCodeSeek late-bound with the
    ''' code and Public_Main.Hanbang, returning whatever that call gives back.
    ''' </summary>
    Public Function skChangeSeek(skCode As String) As String
        Dim temp As Object

        temp = DllReflection("cspSeek.dll", "clsSeek")
        Return temp.skChangeCodeSeek(skCode, Public_Main.Hanbang)
    End Function

    ''' <summary>
    ''' Builds a name combo for one cell from SkNames rows for the code (with dots removed) dated on
    ''' or before Ymd, newest date first, and leaves the cell unchanged when fewer than two rows
    ''' come back. The combo starts with a blank item and then holds one item per row of the newest
    ''' date only; for dates A, A, B it adds two names and stops at B. When Setup84 is "Y" the
    ''' English name is shown and the Korean name goes in the zero-width 명칭2 column; otherwise the
    ''' two are swapped.
    ''' </summary>
    Public Sub skNameComboSet(Code As String, Ymd As String, Row As Integer, Col As Integer)
        Dim SKList As List(Of SkNamesModel) = SkNamesData.GetList("skn_code, skn_ymd, skn_kormyung, skn_engmyung", $"AND skn_code = '{SqlLiteralText(Replace(Code, ".", ""))}' AND skn_ymd <= '{SqlLiteralText(Ymd)}' ORDER BY skn_ymd DESC, skn_ilyun")
        If SKList.Count >= 2 Then
            With SkSpread.Sheets(0)
                If SKList.Count = 1 Then
                    .Cells(Row, Col).CellType = Nothing
                Else
                    Dim C As New GcComboCellController(500, 700, 0, 1)
                    C.ColumnAdd("명칭", 500)
                    C.ColumnAdd("명칭2", 0)

                    C.ItemsAdd({"", New StringBuilder}, Nothing, Nothing)

                    Dim temp As String = Nothing
                    For Each item In SKList
                        ' temp starts as Nothing, which VB compares as equal to an empty string,
                        ' so the first row always passes; the loop exits at the first row whose
                        ' date differs from the row before it.
                        If (Not temp = "") And Not item.ymd = temp Then Exit For
                        temp = item.ymd

                        Dim name As String
                        Dim nameDetail As New StringBuilder

                        If UCase(Trim(WSREC.Setup84)) = "Y" Then
                            name = item.engmyung
                            nameDetail.Append(item.kormyung)
                        Else
                            name = item.kormyung
                            nameDetail.Append(item.engmyung)
                        End If

                        '새 항목 추가
                        C.ItemsAdd({name, nameDetail}, Nothing, Nothing)
                    Next
                    .Cells(Row, Col).CellType = C.gcComboCellType
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, so that a'b becomes
    ''' a''b; Nothing is returned as Nothing.
    ''' </summary>
    Private Shared Function SqlLiteralText(value As String) As String
        If value Is Nothing Then Return Nothing
        Return value.Replace("'", "''")
    End Function
End Class
