' Handles the disease-code sheet "상병내역" of SkSpread: it looks up a code's infectious-disease class
' and writes it into sheet rows, gates special-code lookups on a patient's registrations, builds
' context menus and combo cells from mouse clicks, bulk-enters start dates, and removes or hides
' rows. Every query is built as a string and run through My_SELECT, with literal values passed
' through EscapeSqlValue. Results go back into cells located by column header name. The methods
' share SkSpread, CurrentJrRecord and Public_Main.JR, and removing a row also lowers JR.Jr12 from
' "2" to "1".
Imports cspCalculateStructure.clsCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure.jrRecord
Imports cspControls.cusDateControl
Imports cspModCommon
Imports cspModCommon.clsSpread
Imports cspModCommon.modCommon
Imports cspModCommon.myDialog
Imports cspModCommon.serverDateTime
Imports cspModCommon.VcodeinskData
Imports cspModComSpread
Imports cspModComSpread.modComSpread
Imports cspModels
Imports cspRefInterface
Imports cspVarSetup
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevExpress.XtraEditors
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmSkCodes
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a single-quoted SQL
    ''' literal, e.g. O'K\1 becomes O''K\\1. It is meant only for text placed between quotes.
    ''' </summary>
    Private Shared Function EscapeSqlValue(value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' 참조3 Public Public_Main As Object
    ''' </summary>
    ''' <param name="skCode"></param>
    ''' <param name="Row"></param>
    ''' <param name="Imperfect">신/구 판단(JR.Jr12)</param>
    ''' <returns></returns>
    Public Function infectionCheck(skCode As String, Row As Integer, Imperfect As String) As Boolean
        ' Set to True by the matching lambdas whenever they write a row, so it stays False when
        ' nothing matches or when every match is skipped.
        Dim rtn As Boolean = False

        ' Normalises the code the same way rowList does, e.g. "a09.0" becomes "A090", so the two
        ' can be compared directly.
        skCode = UCase(Replace(skCode, ".", ""))

        Dim SQL As String
        Dim DT As DataTable

        ' Fixed-width yyyyMMdd strings compare in date order. The local clock, not the record
        ' date, chooses the source: vcodeinsk before 2024-01-02 and infectcode from that day on.
        If DateTime.Now.ToString("yyyyMMdd") < "20240102" Then

            ' Writes the infection class and name into row cilcRow. For Imperfect "2" with a
            ' non-empty class, ayrNoBohum result 1 leaves the row untouched and rtn unchanged,
            ' result 2 writes the "****" marker and a message instead, and any other result writes
            ' the found values.
            Dim skMatching = Sub(dr As DataRow, cilcRow As Integer)
                                 Dim iCode As String = Trim(dr("vis_infectcode"))
                                 Dim iName As String = Trim(dr("vis_infectname"))

                                 '결정형 삭제버튼 추가에 따른 수정
                                 '신/구
                                 If (Imperfect = "2") And (iCode <> "") Then
                                     Select Case cspMain.ayrNoBohum(CurrentJrRecord.Ymd, dr("vis_skcode").ToString, dr("vis_gubun"))
                                         Case 1
                                             Return
                                         Case 2
                                             iCode = "****"
                                             iName = "급여구분에 보건기관이 가능한 급여가 없습니다."
                                     End Select
                                 End If

                                 With SkSpread.Sheets("상병내역")
                                     .Cells(cilcRow, .Columns("감염병구분").Index).Text = iCode
                                     .Cells(cilcRow, .Columns("감염병코드").Index).Text = iName
                                     rtn = True
                                 End With
                             End Sub

            ' Maps each sheet row holding a code, up to the last data row, to its normalised code.
            ' Keying by row keeps duplicate codes, and the passes below use it to find the row
            ' carrying a paired code.
            Dim rowList As New Dictionary(Of Integer, String)
            With SkSpread.Sheets("상병내역")
                Dim Last As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)

                For i As Integer = 0 To Last
                    Dim Code As String = Trim(Replace(.Cells(i, .Columns("코드").Index).Value, ".", ""))

                    If Code <> "" Then
                        rowList.Add(i, UCase(Code))
                    End If
                Next
            End With

            ' Record dates from 2020 use classes E to H and match skCode in either code column,
            ' while older dates use classes A to D and Z and match only vis_skcode.
            If CurrentJrRecord.Ymd >= "20200101" Then

                SQL = " SELECT * FROM vcodeinsk "
                SQL = SQL & " WHERE vis_gubun IN ( 'E', 'F', 'G', 'H' ) "
                SQL = SQL & " AND (vis_skcode = '" & EscapeSqlValue(skCode) & "' "
                SQL = SQL & " OR vis_skcode2 = '" & EscapeSqlValue(skCode) & "') "
                DT = My_SELECT(DbConnection, SQL, WSREC.DBDir)

                If DT.Rows.Count > 0 Then
                    With SkSpread.Sheets("상병내역")
                        Dim dr() As DataRow

                        '1. 구형 비고 사항에 특정기호가 있어서 우선 검색.
                        dr = DT.Select("vis_skcode2 = '" & skCode & "' ")
                        ' First of three passes. Here skCode is the second code of a pair, so the
                        ' result is written to the row holding the pair's first code, not to Row.
                        ' Only the first such row and the first DataRow are used.
                        If dr.Length > 0 Then
                            Dim _Code As String = UCase(Trim(dr(0)("vis_skcode")))

                            For Each ky As Integer In rowList.Keys
                                If _Code = rowList(ky) Then
                                    skMatching(dr(0), ky)
                                    Exit For
                                End If
                            Next
                        End If

                        '일반
                        dr = DT.Select("vis_skcode = '" & skCode & "' AND vis_skcode2 = '' ")
                        ' Plain entry without a second code, written to Row. A later pass that
                        ' writes to the same row overwrites this one.
                        If dr.Length > 0 Then
                            skMatching(dr(0), Row)
                        End If

                        '특정기호
                        dr = DT.Select("vis_skcode = '" & skCode & "' AND vis_skcode2 <> '' ")
                        ' Entry that needs a second code. It is written to Row only when some row
                        ' in the sheet already holds that second code, e.g. skCode X paired with Y
                        ' needs a row coded Y.
                        If dr.Length > 0 Then
                            Dim _Code As String = UCase(Trim(dr(0)("vis_skcode2")))

                            For Each ky As Integer In rowList.Keys
                                If _Code = rowList(ky) Then
                                    skMatching(dr(0), Row)
                                    Exit For
                                End If
                            Next
                        End If
                    End With
                End If
                ' The DataTable is released after each query branch.
                DT.Dispose()
                DT = Nothing
            Else
                SQL = " SELECT * FROM vcodeinsk "
                SQL = SQL & " WHERE vis_gubun IN ( 'A', 'B', 'C', 'D', 'Z' ) "
                SQL = SQL & " AND vis_skcode = '" & EscapeSqlValue(skCode) & "' "
                DT = My_SELECT(DbConnection, SQL, WSREC.DBDir)

                If DT.Rows.Count > 0 Then
                    ' Before 2020 only the first returned row counts, with no pairing logic.
                    skMatching(DT.Rows(0), Row)
                End If

                DT.Dispose()
                DT = Nothing
            End If

        Else
            '==2024년 이후 상병 감염병
            Dim skMatching2 = Sub(dr As DataRow, cilcRow As Integer)
                                  ' Same behaviour as skMatching, but it reads infectcode columns
                                  ' and passes ic_index where the older lambda passed vis_gubun.
                                  Dim iCode As String = Trim(dr("ic_infectcode"))
                                  Dim iName As String = Trim(dr("ic_infectname"))

                                  '결정형 삭제버튼 추가에 따른 수정
                                  '신/구
                                  If (Imperfect = "2") AndAlso (iCode <> "") Then
                                      Select Case cspMain.ayrNoBohum(CurrentJrRecord.Ymd, dr("ic_skcode1").ToString, dr("ic_index"))
                                          Case 1
                                              Return
                                          Case 2
                                              iCode = "****"
                                              iName = "급여구분에 보건기관이 가능한 급여가 없습니다."
                                      End Select
                                  End If
                                  With SkSpread.Sheets("상병내역")
                                      .Cells(cilcRow, .Columns("감염병구분").Index).Text = iCode
                                      .Cells(cilcRow, .Columns("감염병코드").Index).Text = iName
                                      rtn = True
                                  End With

                              End Sub

            ' Rebuilt exactly as in the older branch, so both sources use the same normalised row
            ' map.
            Dim rowList As New Dictionary(Of Integer, String)
            With SkSpread.Sheets("상병내역")
                Dim Last As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)

                For i As Integer = 0 To Last
                    Dim Code As String = Trim(Replace(.Cells(i, .Columns("코드").Index).Value, ".", ""))

                    If Code <> "" Then
                        rowList.Add(i, UCase(Code))
                    End If
                Next
            End With

            ' Limits the query to ic_index 01 to 03 and matches skCode in either code column.
            ' Unlike the older branch, it applies no record-date split.
            SQL = String.Format(" SELECT * FROM infectcode
               WHERE ic_index IN ('01', '02', '03')
               AND (ic_skcode1 = '{0}' OR ic_skcode2 = '{1}') ",
                          EscapeSqlValue(skCode), EscapeSqlValue(skCode))

            DT = My_SELECT(DbConnection, SQL, WSREC.DBDir)

            If DT.Rows.Count <> 0 Then
                With SkSpread.Sheets("상병내역")
                    Dim dr() As DataRow

                    '1. 구형 비고 사항에 특정기호가 있어서 우선 검색.
                    dr = DT.Select(String.Format("ic_skcode2 = '{0}' ", skCode))
                    ' Pass 1 again: skCode found as ic_skcode2 marks the row holding ic_skcode1 as
                    ' the target row.
                    If dr.Length > 0 Then
                        Dim _Code As String = UCase(Trim(dr(0)("ic_skcode1")))

                        For Each ky As Integer In rowList.Keys
                            If _Code = rowList(ky) Then
                                skMatching2(dr(0), ky)
                                Exit For
                            End If
                        Next
                    End If

                    '일반
                    dr = DT.Select(String.Format("ic_skcode1 = '{0}' AND ic_skcode2 = '' ", skCode))
                    ' Pass 2: entry with an empty second code applies directly to Row.
                    If dr.Length > 0 Then
                        skMatching2(dr(0), Row)
                    End If

                    '특정기호
                    dr = DT.Select(String.Format("ic_skcode1 = '{0}' AND ic_skcode2 <> '' ", skCode))
                    ' Pass 3: an entry with a second code applies to Row only if that second code
                    ' appears in some sheet row.
                    If dr.Length > 0 Then
                        Dim _Code As String = UCase(Trim(dr(0)("ic_skcode2")))

                        For Each ky As Integer In rowList.Keys
                            If _Code = rowList(ky) Then
                                skMatching2(dr(0), Row)
                                Exit For
                            End If
                        Next
                    End If
                End With
            End If
            DT.Dispose()
            DT = Nothing
        End If

        ' True if at least one lambda call wrote cells.
        Return rtn
    End Function

    ''' <summary>
    ''' Finds the patient's registrations, by encrypted Jumin, whose index is in the listed set and
    ''' whose period covers JrR.Ymd inclusively. It returns False with the ByRef outputs unchanged
    ''' when there are none or when the base-list flag "산정특례특정기호X" exists. Otherwise the first row's
    ''' values, trimmed and made null-safe by appending "", fill the outputs.
    ''' </summary>
    Private Function NmsgdisCheck(JrR As jrRecord, ByRef SkCode1 As String, ByRef specialKiho As String) As Boolean

        Dim SQL As String = " SELECT ndis_skcode1, ndis_specialkiho FROM nmsgdis "
        SQL = SQL & " WHERE ndis_jumin = " & Encryptsql(JrR.Jumin) & " "
        SQL = SQL & " AND ndis_index IN ( '2', '4', '5', '9', 'E', 'F' ) " ' -- 중증(치매), 기간제, 공상, 엑스선
        SQL = SQL & " AND ndis_symd <= '" & EscapeSqlValue(JrR.Ymd) & "' "
        SQL = SQL & " AND ndis_eymd >= '" & EscapeSqlValue(JrR.Ymd) & "' "

        Dim DT As DataTable = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If DT.Rows.Count = 0 Then
            DT.Dispose()
            Return False
        End If

        ' Checked after the query. Even when registrations exist, this setting makes the method
        ' report none.
        If clsBaseList.Exists("진료실", "산정특례특정기호X") Then
            DT.Dispose()
            Return False
        End If

        With DT.Rows(0)
            SkCode1 = Trim(.Item("ndis_skcode1") & "")
            specialKiho = Trim(.Item("ndis_specialkiho") & "")
        End With

        DT.Dispose()
        Return True

    End Function

    '공단 명칭코드 찾기 특정기호
    Private Function VCodeOneMatching(JrR As jrRecord, skCode As String) As String

        Dim vcd As String = ""
        Dim retVcode As String = ""

        ' Serves as a gate: without a covering registration, no code lookup happens and the result
        ' is empty. Passing Nothing to the ByRef parameter discards that output.
        If NmsgdisCheck(JrR, vcd, Nothing) = False Then
            Return ""
        End If


        '코드찾기 명칭
        Dim vList As List(Of VcodeinskModel)

        '코드찾기 명칭 + 특정기호
        vList = GetList("vis_vcode, vis_skmyung", $"AND vis_gubun = '0' AND vis_skcode = '{EscapeSqlValue(skCode?.Replace(".", ""))}' GROUP BY vis_vcode")

        ' The query groups by vis_vcode, so vcodes are unique and ToDictionary cannot hit a
        ' duplicate key. Zero rows give "", one row gives its vcode, and several rows let the user
        ' choose, with entries shown as "vcode name".
        Select Case vList.Count
            Case 1 '한건이면
                retVcode = vList(0).vcode
            Case Is > 1 '여러건
                retVcode = ShowList(vList.ToDictionary(Function(v) v.vcode, Function(v) $"{v.vcode} {v.skmyung}"), "특정기호를 선택하세요.")
        End Select

        Return retVcode
    End Function

    ''' <summary>
    ''' Runs only when both header flags are set on sheet index 1. It opens frmKichoGumsa with the
    ''' current record, the user record and KcRead as its callback.
    ''' </summary>
    Private Sub sprCBSk_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles SkSpread.CellDoubleClick
        If e.ColumnHeader And e.RowHeader And SkSpread.ActiveSheetIndex = 1 Then
            Dim p As New frmKichoGumsa(Public_Main.JR, Public_Main.mUsrR, AddressOf KcRead)
            p.Show()
        End If
    End Sub

    Private Sub sprCBSk_CellClick(sender As Object, e As CellClickEventArgs) Handles SkSpread.CellClick
        With SkSpread.ActiveSheet

            If .RowCount = 0 Then Exit Sub

            ' A left click on sheet 0 sets up the combo cell for the clicked column.
            If SkSpread.ActiveSheetIndex = 0 AndAlso e.Button = MouseButtons.Left Then
                Call SetSprCombo(e.Row, e.Column)
            End If

            If SkSpread.ActiveSheetIndex = 1 And e.Button = MouseButtons.Left Then
                ' On sheet 1, clicking an empty first-row date cell fills today's date and time,
                ' cancels default handling and moves the cursor two columns right. Every left
                ' click on sheet 1 ends here.
                If e.Row = 0 And e.Column = .Columns("검사일자").Index And Trim(.Cells(e.Row, e.Column).Text) = "" Then
                    CellX(SkSpread.ActiveSheet, e.Row, e.Column).Value = Format(Date.Now, "yyyy-MM-dd")
                    CellX(SkSpread.ActiveSheet, e.Row, "시간").Value = Date.Now
                    e.Cancel = True
                    .SetActiveCell(e.Row, e.Column + 2)
                End If

                Exit Sub
            End If

            ' A right click picks a context menu by sheet, with item visibility decided per click.
            If e.Button = MouseButtons.Right Then
                Select Case SkSpread.ActiveSheetIndex
                    Case 0
                        ' Header right-clicks on "결" and "개시일자" open the result list or bulk date
                        ' entry for all rows.
                        If e.ColumnHeader Then
                            Select Case e.Column
                                Case .Columns("결").Index '결
                                    ResultCtmsShow()
                                    Exit Sub
                                Case .Columns("개시일자").Index
                                    InputSkYmd()
                                    Exit Sub
                            End Select
                        End If
                        ' Activates the clicked cell first. A right click on a start-date cell
                        ' asks for a date applied only to the selected rows.
                        SetActiveCell_RClick(SkSpread, e)
                        If e.Column = .Columns("개시일자").Index Then
                            InputSkYmd(True)
                            Exit Sub
                        End If

                        If (Not IsReIbwon(CurrentJrRecord, CurrentIttRecord)) Then
                            재입원Sep.Visible = False : 재입원등록.Visible = False : 재입원등록취소.Visible = False
                        Else
                            재입원Sep.Visible = True : 재입원등록.Visible = True : 재입원등록취소.Visible = True
                        End If

                        ' When the sheet is blocked, editing items are hidden and the menu opens
                        ' before any row-based items are computed.
                        If IsBlockedSpread(SkSpread, 0) Then
                            모두지우기.Visible = False : 주상병으로이동.Visible = False
                            면허변경Sep.Visible = False : 면허변경.Visible = False
                            tsmi감염병질환정보조회.Visible = False
                            ctms.Show(Cursor.Position)
                            Exit Sub
                        Else
                            모두지우기.Visible = True : 주상병으로이동.Visible = True
                        End If

                        Dim Skcode As String = Trim(CellX(SkSpread.ActiveSheet, e.Row, "코드").Value)
                        Dim jrYmd As String = Replace(CellX(SkSpread.ActiveSheet, e.Row, "개시일자").Text, "-", "")
                        Dim gubun As String = Trim(CellX(SkSpread.ActiveSheet, e.Row, "감염병구분").Value & "")
                        Dim code As String = Trim(CellX(SkSpread.ActiveSheet, e.Row, "감염병코드").Value & "")

                        ' The date comes from "개시일자" with dashes removed, so "2013-07-01"
                        ' qualifies for licence change and an empty code never does.
                        If Trim(Skcode) <> "" And Trim(jrYmd) >= "20130701" Then
                            면허변경Sep.Visible = True : 면허변경.Visible = True
                        Else
                            면허변경Sep.Visible = False : 면허변경.Visible = False
                        End If

                        tsmi감염병질환정보조회.Visible = (WSREC.UseInfectReport) AndAlso (code <> "")
                        ' The tuple carries the row's date, class and code to the info-lookup menu
                        ' handler.
                        tsmi감염병질환정보조회.Tag = (jrYmd, gubun, code)
                        ctms.Show(Cursor.Position)

                    Case 1
                        ' The reference item shows only when the feature is on, at least one BP
                        ' position is non-zero, and the clicked column equals a position plus one,
                        ' e.g. 혈압위치1 = 3 with column 4.
                        If BaseListR.고혈압당뇨병.사용 = False Then
                            tsmi참고사항등록.Visible = False
                        Else
                            tsmi참고사항등록.Visible = True

                            If BaseListR.고혈압당뇨병.혈압위치1 = 0 And BaseListR.고혈압당뇨병.혈압위치2 = 0 Then
                                tsmi참고사항등록.Visible = False
                            End If

                            If (BaseListR.고혈압당뇨병.혈압위치1 + 1 = e.Column) Or (BaseListR.고혈압당뇨병.혈압위치2 + 1 = e.Column) Then

                            Else
                                tsmi참고사항등록.Visible = False
                            End If

                        End If
                        ctmsTest.Show(Cursor.Position)
                End Select
                Exit Sub
            End If
        End With

    End Sub

    ''' <summary>
    ''' A blank or cancelled input does nothing. Non-digits are stripped, so "2023-01-31" becomes
    ''' "20230131", and a MinValue from getDate is treated as invalid and ignored.
    ''' </summary>
    Private Sub InputSkYmd(Optional isSelected As Boolean = False)
        Dim input As String = XtraInputBox.Show($"개시일자를 입력하세요.{vbCrLf & vbCrLf} ex) 20230131", "개시일자 일괄입력", "")

        If Not String.IsNullOrWhiteSpace(input) Then
            input = GetOnlyNumber(input)
            Dim dte As DateTime = getDate(input)

            If dte <> DateTime.MinValue Then
                SetSkYmd(dte, isSelected)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the date as yyyy-MM-dd either to the selected rows or to every sheet row, hidden rows
    ''' included.
    ''' </summary>
    Private Sub SetSkYmd(dte As DateTime, isSelected As Boolean)
        Dim sv As SheetView = SkSpread.Sheets("상병내역")
        Dim setYmdContent = Sub(row As Integer)
                                CellX(sv, row, "개시일자").Value = Format(dte, "yyyy-MM-dd")
                            End Sub
        '선택
        If isSelected Then
            For Each row In GetSelectionRowList(sv)
                setYmdContent(row)
            Next
        Else
            For row = 0 To sv.RowCount - 1
                setYmdContent(row)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Needs rows, and outside batch mode it also needs a chart number. Only sheet 0 gets combos,
    ''' and the name combo only when the row has a code.
    ''' </summary>
    Private Sub SetSprCombo(Row As Integer, Col As Integer)
        With SkSpread.ActiveSheet
            If .RowCount = 0 Then Exit Sub

            If IsBatchOrder Then '복사모드(일괄)
            Else
                If Trim(Public_Main.txt_chart.Text) = "" Then
                    Exit Sub
                End If
            End If

            If SkSpread.ActiveSheetIndex = 0 Then
                Dim JrR As jrRecord = Public_Main.JR
                Dim usSkCode As String = Trim(SkSpread.Sheets(0).Cells(Row, .Columns("코드").Index).Value)

                Select Case Col
                    '명칭
                    Case .Columns("명칭").Index
                        If Trim(usSkCode) <> "" Then
                            Call skNameComboSet(usSkCode, JrR.Ymd, Row, Col)
                        End If
                    Case .Columns("과").Index '과
                        Call SkKwamokComboSet(Row)
                    Case .Columns("결").Index '결
                        Call skKyulkwaComboSet(Row)
                    Case .Columns("상").Index '상
                        Call skSanghaeComboSet(Row, Col)
                    Case .Columns("특정기호").Index '특정기호
                        Call skSpecialComboSet(Row, usSkCode)
                    Case .Columns("P").Index
                        Call SkP_ComboSet(SkSpread.ActiveSheet, Row, Col)
                    Case .Columns("주").Index
                        Call SkJu_ComboSet(SkSpread.ActiveSheet, Row, Col)
                    Case .Columns("DRG").Index
                        Call SkDRG_ComboSet(SkSpread.ActiveSheet, Row, Col)
                End Select

            End If
        End With
    End Sub

#Region "스프레드 콤보 셋팅"

    ''' <summary>
    ''' Each call builds a new combo type and assigns it to that single cell. Unlike the next two,
    ''' this list has no blank entry, so it offers no empty choice.
    ''' </summary>
    Private Sub SkP_ComboSet(sv As SheetView, Row As Integer, Col As Integer)
        With New GcComboCellController(60, 700)
            .ColumnAdd("", 60)
            Array.ForEach(New String() {"L 좌측", "R 우측", "B 양측", "D 의증"}, Sub(ss As String) .ListAdd(ss))

            sv.Cells(Row, Col).CellType = .gcComboCellType
        End With
    End Sub
    ''' <summary>
    ''' The leading blank entry lets the user clear the column.
    ''' </summary>
    Private Sub SkJu_ComboSet(sv As SheetView, Row As Integer, Col As Integer)
        With New GcComboCellController(70, 700)
            .ColumnAdd("", 70)
            Array.ForEach(New String() {"", "1 주상병", "3 배제진단", "9 청구제외"}, Sub(ss As String) .ListAdd(ss))

            sv.Cells(Row, Col).CellType = .gcComboCellType
        End With
    End Sub
    ''' <summary>
    ''' Wider than the others to fit the longer labels, with a leading blank entry.
    ''' </summary>
    Private Sub SkDRG_ComboSet(sv As SheetView, Row As Integer, Col As Integer)
        With New GcComboCellController(120, 700)
            .ColumnAdd("", 120)
            Array.ForEach(New String() {"", "Y 입원시존재", "N 입원시미존재", "U 기록불충분", "W 결정불가"},
                          Sub(ss As String) .ListAdd(ss))

            sv.Cells(Row, Col).CellType = .gcComboCellType
        End With
    End Sub

#End Region


#Region "결 리스트"

    ''' <summary>
    ''' Keeps item 0 and removes the rest by deleting index 1 Count-1 times, then adds one item per
    ''' result string with Text and Tag equal.
    ''' </summary>
    Private Sub ResultCtmsShow()
        With SkSpread.Sheets(0)
            For i As Integer = 1 To ctmsResult.Items.Count - 1
                ctmsResult.Items.RemoveAt(1)
            Next

            For Each rs As String In GetResultArray()
                ctmsResult.Items.Add(New ToolStripMenuItem With {.Text = rs, .Tag = rs})
            Next
            ctmsResult.Show(Cursor.Position)
        End With
    End Sub

    ''' <summary>
    ''' ROW 삭제 OR HIDE
    ''' </summary>
    ''' <param name="Row"></param>
    Private Sub NewSkRemoveRow(Row As Integer)
        ' A row whose code has a js record of the patient on the row's date is only hidden, so
        ' it stays in the sheet data. Any other row is removed.
        Dim sv As SheetView = SkSpread.Sheets(0)

        ' jsExist strips dashes from the date and dots from the code before querying.
        Dim jsYmd As String = CellX(sv, Row, "개시일자").Value
        Dim skCode As String = CellX(sv, Row, "코드").Value

        If jsExist(jsYmd, skCode) Then
            sv.Rows(Row).Visible = False
        Else
            sv.RemoveRows(Row, 1)
        End If
        ' After any removal, a JR whose Jr12 is "2" gets a copy changed to "1" and written back
        ' through Public_Main.JR.
        If Trim(Public_Main.JR.Jr12) = "2" Then
            Dim JR_ As jrRecord = Public_Main.JR
            JR_.Jr12 = "1"
            Public_Main.JR = JR_
        End If
    End Sub

#End Region

    ''' <summary>
    ''' 참조4 Public_main.JR
    ''' </summary>
    ''' <param name="Row"></param>
    Private Sub SkRemoveRow(Row As Integer)
        ' Always removes the row outright, without the js check made by NewSkRemoveRow.
        SkSpread.Sheets(0).RemoveRows(Row, 1)
        If Trim(Public_Main.JR.Jr12) = "2" Then
            Dim JR_ As jrRecord = Public_Main.JR
            JR_.Jr12 = "1"
            Public_Main.JR = JR_
        End If
    End Sub

    ''' <summary>
    ''' Queries the database named DBNAME plus the record's Saup for a js row with this code, chart
    ''' and date. Any matching row returns True.
    ''' </summary>
    Private Function jsExist(jsYmd As String, skCode As String) As Boolean
        Dim SQL As String
        SQL = $" SELECT 1 FROM js WHERE js_skcode = '{EscapeSqlValue(Replace(skCode, ".", ""))}' "
        SQL &= $" AND js_chart = '{EscapeSqlValue(CurrentJrRecord.Chart)}' AND js_ymd = '{EscapeSqlValue(Replace(jsYmd, "-", ""))}' "
        If (My_SELECT(DbConnection, SQL, DBNAME & CurrentJrRecord.Saup).Rows.Count > 0) Then
            Return True '1건이상 있으면
        Else
            Return False
        End If
    End Function

End Class
