' Shows the treatment items saved for one nursing record and shift on sheet 0, and builds a
' history grid on sheet 1 with one block of columns per date for the current patient. HistoryLoad
' first calls HeadingDisplay to lay out one row per treatment code. It then walks the patient's
' records by date and shift, adds an eight-column block the first time each date appears, and
' calls HistoryDataLoad to tick that shift's check and time cells. Both sheets merge the
' first-column cells of consecutive rows that share a section, by tracking a start row and a run
' length while walking the query results. Button handlers switch sheets, reload history, and run
' save and delete through Transaction.
Imports cspModCommon.modCommon

Partial Public Class frmTreatment
    Inherits UserControl

    ''' <summary>
    ''' Holds one ntpcode row. HeadingDisplay stores one of these in the Tag of each item row's
    ''' header cell on sheet 1, so the code behind a grid row can be read back later.
    ''' </summary>
    Private Structure ntpcRecord
        Dim Section As String
        Dim SectionName As String
        Dim Dup As Integer
        Dim Code As String
        Dim Myung As String
        Dim nCount As Integer
    End Structure

    ''' <summary>
    ''' Fills sheet 0 with the saved ntps rows for record NtpAuto in the selected shift, ordered by
    ''' ntps_dup, writing one grid row per result row.
    ''' </summary>
    Private Sub NTPSLoad(ByVal NtpAuto As Double)
        Dim SQL As String
        Dim DtTable As DataTable

        Dim Section As String = ""
        Dim Table As String = "ntps"
        Dim startRow As Integer
        Dim SpanCount As Integer = 0
        Dim nRow As Integer = 0

        ' Only the first character of the shift combo text is compared with ntps_shift.
        Dim mShift As String = Strings.Left(cmbShift.Text, 1)

        TreatmentSpread.Sheets(0).RowCount = 0

        sql = " SELECT * FROM " & Table
        sql = sql & " WHERE ntps_ntpauto = " & NtpAuto & " "
        sql = sql & " AND ntps_shift = '" & SqlText(mShift) & "' "
        sql = sql & " ORDER BY ntps_dup ASC "

        DtTable = My_SELECT(DbConnection, sql, WSREC.DBDir)

        ' When nothing is saved for this record and shift, NTPCodeLoad is called instead, with
        ' sheet 0 already emptied by the RowCount reset above.
        If DtTable.Rows.Count = 0 Then
            DtTable = Nothing
            NTPCodeLoad()
            Exit Sub
        End If

        nRow = 0

        With TreatmentSpread.Sheets(0)
            .RowCount = DtTable.Rows.Count

            For Each dpRow As DataRow In DtTable.Rows
                Dim ntpsAuto As Double = dpRow("ntps_auto")
                Dim Appendix As String = Trim(dpRow("ntps_section") & "")
                Dim ntpcDup As Integer = dpRow("ntps_ntpcdup")
                Dim SectionName As String = Trim(dpRow("ntps_sectionname") & "")
                Dim Code As String = Trim(dpRow("ntps_code") & "")
                Dim Myung As String = Trim(dpRow("ntps_myung") & "")
                Dim ChkResult As String = Trim(dpRow("ntps_check") & "")
                Dim tResult As String = Trim(dpRow("ntps_time") & "")
                Dim fResult As String = Trim(dpRow("ntps_feedback") & "")
                Dim yscode As String = Trim(dpRow("ntps_yscode") & "")
                Dim ysMyung As String = Trim(dpRow("ntps_ysmyung") & "")
                Dim ntpcCount As Integer = dpRow("ntps_ntpccount")
                Dim jyAuto As Double = dpRow("ntps_jyauto")
                Dim Dosage As Double = 1

                ' Dosage stays 1 when ntps_etc1 is blank or not numeric.
                If IsNumeric(Trim(dpRow("ntps_etc1") & "")) Then
                    Dosage = CSng(Trim(dpRow("ntps_etc1") & ""))
                End If

                ' When the section changes, the run just finished is merged in column 0, but only
                ' if it covered more than one row. For example, with sections A, A, B the switch
                ' at row 2 merges rows 0–1 (SpanCount 2).
                If Trim(Section) <> Trim(Appendix) Then
                    If SpanCount > 1 Then
                        .AddSpanCell(startRow, 0, SpanCount, 1)
                    End If
                    Section = Trim(Appendix)
                    startRow = nRow
                    SpanCount = 0
                End If

                .Cells(nRow, .Columns("시행분류").Index).Value = SectionName
                .Cells(nRow, .Columns("시행명칭").Index).Value = Myung
                If ChkResult = "1" Then
                    .Cells(nRow, .Columns("시행").Index).Value = True
                    ' The time is stored as four digits HHmm. For example, "0930" gives Val 930,
                    ' which formats to "09:30". A value such as "2575" becomes "25:75", which
                    ' fails IsDate and leaves the cell empty.
                    If tResult.Length = 4 Then
                        If IsDate(Format(Val(tResult), "00:00")) Then
                            .Cells(nRow, .Columns("시간").Index).Value = Format(Val(tResult), "00:00")
                        End If
                    End If
                End If
                ' The related code, its name and the dosage are shown only when the feedback flag
                ' is "1". The dosage goes into both dosage columns.
                If fResult = "1" Then
                    .Cells(nRow, .Columns("관련코드").Index).Value = yscode
                    .Cells(nRow, .Columns("관련코드명").Index).Value = ysMyung
                    .Cells(nRow, .Columns("용량").Index).Value = Dosage
                    .Cells(nRow, .Columns("용량.").Index).Value = Dosage
                End If

                ' These columns carry each row's stored keys and raw flags next to the displayed
                ' values, so code that reads sheet 0 later finds them on the same row.
                .Cells(nRow, .Columns("jyAuto").Index).Value = jyAuto
                .Cells(nRow, .Columns("구분").Index).Value = Appendix
                .Cells(nRow, .Columns("시행코드").Index).Value = Code
                .Cells(nRow, .Columns("FeedBack").Index).Value = fResult
                .Cells(nRow, .Columns("ntpcDup").Index).Value = ntpcDup
                .Cells(nRow, .Columns("Count").Index).Value = ntpcCount
                .Cells(nRow, .Columns("ntpsAuto").Index).Value = ntpsAuto

                nRow = nRow + 1: SpanCount = SpanCount + 1
            Next
        End With

        DtTable = Nothing
    End Sub

    ''' <summary>
    ''' "자료입력" shows lblData and "과거력" shows lblHis. Any other value leaves both Booleans at their
    ''' default False, which hides both labels.
    ''' </summary>
    Private Sub SubItemEnable(ByVal Gubun As String)
        Dim Chk1 As Boolean
        Dim Chk2 As Boolean

        Select Case Gubun
            Case "자료입력"
                Chk1 = True
                Chk2 = False

            Case "과거력"
                Chk1 = False
                Chk2 = True

        End Select

        lblData.Visible = Chk1
        lblHis.Visible = Chk2
    End Sub

#Region "Data Spread Event"
    ''' <summary>
    ''' Only on sheet 0: ticking the 시행 box stamps the current time into 시간, and clearing the box
    ''' empties 시간.
    ''' </summary>
    Private Sub sprNsTp_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles TreatmentSpread.ButtonClicked
        If TreatmentSpread.ActiveSheetIndex <> 0 Then Exit Sub

        With TreatmentSpread.Sheets(0)
            If e.Column = .Columns("시행").Index Then
                If .Cells(e.Row, e.Column).Value = True Then
                    .Cells(e.Row, .Columns("시간").Index).Value = Now
                Else
                    .Cells(e.Row, .Columns("시간").Index).Value = Nothing
                End If
            End If
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Builds the row layout of sheet 1 from ntpcode, sorted by section and then dup. It returns
    ''' False when there are no codes, in which case HistoryLoad stops.
    ''' </summary>
    Private Function HeadingDisplay() As Boolean
        Dim SQL As String
        Dim DtTable As DataTable

        Dim Section As String = ""
        Dim startRow As Integer
        Dim SpanCount As Integer = 0

        ' Resetting to 2 rows and 0 columns drops every date block from a previous load before new
        ' ones are added.
        TreatmentSpread.Sheets(1).RowCount = 2
        TreatmentSpread.Sheets(1).ColumnCount = 0

        sql = " SELECT ntpc_section, ntpc_sectionname, ntpc_dup, ntpc_code, ntpc_myung, ntpc_count FROM ntpcode "
        sql = sql & " ORDER BY ntpc_section ASC, ntpc_dup ASC "

        DtTable = My_SELECT(DbConnection, sql, WSREC.DBDir)

        If DtTable.Rows.Count = 0 Then
            DtTable = Nothing
            Return False
        End If

        ' Assigning to the function name sets the return value to True. The rest of the function
        ' runs on to the end.
        HeadingDisplay = True

        Dim nRowIndex As Integer = 2

        With TreatmentSpread.Sheets(1)
            ' Rows 0 and 1 hold the date and shift headers, the code items fill rows 2 to n+1, and
            ' the last row holds the nurse sign. For example, 10 codes give 13 rows with the nurse
            ' row at index 12.
            .RowCount = DtTable.Rows.Count + 3

            For Each dpRow As DataRow In DtTable.Rows
                Dim Head As New ntpcRecord

                Head.Section = Trim(dpRow("ntpc_section") & "")
                Head.Dup = dpRow("ntpc_dup")
                Head.SectionName = Trim(dpRow("ntpc_sectionname") & "")
                Head.Code = Trim(dpRow("ntpc_code") & "")
                Head.Myung = Trim(dpRow("ntpc_myung") & "")
                Head.nCount = dpRow("ntpc_count")

                .RowHeader.Cells(nRowIndex, 0).Tag = Head

                If Trim(Section) <> Trim(Head.Section) Then
                    If SpanCount > 1 Then
                        .AddRowHeaderSpanCell(startRow, 0, SpanCount, 1)
                    End If
                    Section = Head.Section
                    startRow = nRowIndex
                    SpanCount = 0
                End If

                .RowHeader.Cells(nRowIndex, 0).Value = Head.SectionName
                .RowHeader.Cells(nRowIndex, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .RowHeader.Cells(nRowIndex, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

                .RowHeader.Cells(nRowIndex, 1).Value = Head.Myung
                .RowHeader.Cells(nRowIndex, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .RowHeader.Cells(nRowIndex, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

                nRowIndex = nRowIndex + 1: SpanCount = SpanCount + 1

            Next

            ' The loop only merges a run when the next section starts, so the last run is closed
            ' here.
            If SpanCount > 1 Then
                .AddRowHeaderSpanCell(startRow, 0, SpanCount, 1)
            End If

            .RowHeader.Cells(nRowIndex, 0).Value = "간호사"
            .RowHeader.Cells(nRowIndex, 1).Value = "Sign"
        End With

        DtTable = Nothing
    End Function

    ''' <summary>
    ''' Rebuilds the history grid on sheet 1 for the current patient's admission over the selected
    ''' date range. Passing Chk "1" returns at once and leaves the grid unchanged.
    ''' </summary>
    Public Sub HistoryLoad(Optional ByVal Chk As String = "")
        Dim SQL As String
        Dim DtTable As DataTable

        Dim nSymd As String = Format(dtiSymd.Value, "yyyyMMdd")
        Dim nEymd As String = Format(dtiEymd.Value, "yyyyMMdd")

        ' Comparing yyyyMMdd strings as text orders them the same way as the dates. If the start
        ' is after the end, the start is moved to the end date, so only that one day is queried.
        If nSymd > nEymd Then
            nSymd = nEymd
        End If

        If Chk <> "1" Then
            TreatmentSpread.Sheets(1).RowCount = 2
            TreatmentSpread.Sheets(1).ColumnCount = 0
        Else
            Exit Sub
        End If

        If HeadingDisplay() = False Then
            Exit Sub
        End If

        sql = " SELECT ntp_suname, ntp_sex, ntp_nai, ntp_sex, ntp_bscode, ntp_auto, ntp_ymd, ntp_shift, ntp_nurse FROM ntp "
        sql = sql & " WHERE ntp_ibymd = '" & SqlText(CurrentPatient.Ibymd) & "' "
        sql = sql & " AND ntp_chart = '" & SqlText(CurrentPatient.Chart) & "' "
        If Trim(nSymd) <> "" Then
            sql = sql & " AND ntp_ymd >= '" & nSymd & "' "
            sql = sql & " AND ntp_ymd <= '" & nEymd & "' "
        End If
        sql = sql & " ORDER BY ntp_ymd ASC, ntp_shift ASC "

        DtTable = My_SELECT(DbConnection, sql, WSREC.DBDir)

        If DtTable.Rows.Count = 0 Then
            DtTable = Nothing
            Exit Sub
        End If

        Dim Ymd As String = ""


        With TreatmentSpread.Sheets(1)
            For Each dpRow As DataRow In DtTable.Rows
                Dim nNurse As String = Trim(dpRow("ntp_nurse") & "")
                Dim nAuto As Double = dpRow("ntp_auto")
                Dim nYmd As String = Trim(dpRow("ntp_ymd") & "")
                Dim nShift As String = Trim(dpRow("ntp_shift") & "")

                Dim columnMerge = Sub(nCell As FarPoint.Win.Spread.Cell)
                                      nCell.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                                      nCell.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                                  End Sub

                ' The shift letters sit at positions 0, 2, 4 and 6, so IndexOf gives the offset of
                ' a shift's check column inside the date block, and the time column is the next
                ' one. For example, "E" gives 4, so the check is at nCol+4 and the time at nCol+5.
                Dim ShiftArray As String() = {"M", "", "D", "", "E", "", "N"}
                Dim nIndex As Integer
                ' Defaults to the start of the last block added, which is the current date's block
                ' when this row repeats a date.
                Dim nCol As Integer = .ColumnCount - 8
                ' The columns for a date are built once, when the date first appears. Rows are
                ' ordered by date, so later rows for that date reach this test with Ymd already
                ' set and fill their own shift in the columns of that date.
                If Ymd <> nYmd Then
                    nCol = .ColumnCount

                    .ColumnCount = .ColumnCount + 8
                    .Columns(nCol, nCol + 7).Locked = True

                    .Cells(0, nCol).Value = Format(Val(nYmd), "0000년 00월 00일")
                    columnMerge(.Cells(0, nCol))
                    .AddSpanCell(0, nCol, 1, 8)

                    ' Steps i through nCol, nCol+2, nCol+4 and nCol+6, one pair of columns per
                    ' shift. The check column gets checkboxes from row 2 to the row above the
                    ' nurse row. The nurse row and every time column get text cells.
                    For i As Integer = nCol To nCol + 7 Step 2
                        .Cells(1, i).Value = ShiftArray(i - nCol)
                        .AddSpanCell(1, i, 1, 2)
                        .Cells(2, i, .RowCount - 2, i).CellType = SetCheckbox()
                        .Cells(.RowCount - 1, i, .RowCount - 1, i).CellType = New FarPoint.Win.Spread.CellType.TextCellType()
                        .Cells(2, i + 1, .RowCount - 1, i + 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType()
                        .Columns(i).Width = 20
                        .Columns(i + 1).Width = 45
                        columnMerge(.Cells(1, i, .RowCount - 2, i))
                        columnMerge(.Cells(1, i + 1, .RowCount - 2, i + 1))
                    Next
                    Ymd = Trim(nYmd)
                End If
                nIndex = Array.IndexOf(ShiftArray, nShift)
                ' After the shift's results are filled in, the nurse name goes in the last row,
                ' merged across that shift's check and time columns.
                HistoryDataLoad(nAuto, nYmd, nShift, nCol + nIndex)
                .Cells(.RowCount - 1, nCol + nIndex).Value = nNurse
                .AddSpanCell(.RowCount - 1, nCol + nIndex, 1, 2)

            Next
            ' Row heights are set only after all date blocks exist, so each height reflects every
            ' column's content.
            For i As Integer = 2 To .RowCount - 1
                .Rows(i).Height = .GetPreferredRowHeight(i)
            Next

        End With

        DtTable = Nothing
    End Sub
    ''' <summary>셀타입(체크박스)설정</summary>
    Private Function SetCheckbox() As FarPoint.Win.Spread.CellType.CheckBoxCellType
        ' The same picture is used for the normal, disabled and pressed states of each value, so a
        ' box looks the same whatever state it is in, as long as its value is the same.
        Dim cell1 As New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        cell1.Picture.[False] = chkGreen0
        cell1.Picture.FalseDisabled = chkGreen0
        cell1.Picture.FalsePressed = chkGreen0
        cell1.Picture.[True] = chkGreen1
        cell1.Picture.TrueDisabled = chkGreen1
        cell1.Picture.TruePressed = chkGreen1

        Return cell1
    End Function

    ''' <summary>
    ''' Marks one shift's results on sheet 1 in the column pair starting at Col. The grid row is Dup
    ''' + 1, so ntps_dup 1 lands on row 2, the first item row. This relies on ntps_dup numbers
    ''' following the row order laid out by HeadingDisplay.
    ''' </summary>
    Private Sub HistoryDataLoad(NtpAuto As Double, Ymd As String, nShift As String, Col As Long)
        Dim SQL As String
        Dim DtTable As DataTable

        sql = " SELECT ntps_dup, ntps_check, ntps_time FROM ntps "
        sql = sql & " WHERE ntps_ntpauto = " & NtpAuto & " "
        sql = sql & " AND ntps_shift = '" & SqlText(nShift) & "' "
        sql = sql & " ORDER BY ntps_dup ASC "

        DtTable = My_SELECT(DbConnection, sql, WSREC.DBDir)

        If DtTable.Rows.Count = 0 Then
            DtTable = Nothing
            Exit Sub
        End If

        With TreatmentSpread.Sheets(1)
            For Each dpRow As DataRow In DtTable.Rows
                Dim Dup As Integer = dpRow("ntps_dup")
                Dim ChkResult As String = Trim(dpRow("ntps_check") & "")
                Dim tResult As String = Trim(dpRow("ntps_time") & "")
                Dim nRow As Integer = Dup + 1

                If Trim(ChkResult) = "1" Then
                    .Cells(nRow, Col).Value = True
                    ' The "##:##" test only checks that the value can be read as a time. The
                    ' displayed value is padded with "00:00", so 930 shows as "09:30".
                    If IsDate(Format(Val(tResult), "##:##")) Then
                        .Cells(nRow, Col + 1).Value = Format(Val(tResult), "00:00")
                    End If
                Else
                    ' For a result that is not ticked, only the time cell is cleared. The check
                    ' cell keeps whatever value it already had.
                    .Cells(nRow, Col + 1).Value = Nothing
                End If
            Next
        End With

        DtTable = Nothing
    End Sub

    ''' <summary>
    ''' Value &amp; "" turns Nothing into an empty string before MySqlHelper.EscapeString escapes
    ''' it. The result is meant to sit inside a single-quoted SQL literal. Numeric keys such as
    ''' NtpAuto are concatenated without it.
    ''' </summary>
    Private Shared Function SqlText(ByVal Value As Object) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(Value & "")
    End Function

#Region "Button Event"

    ''' <summary>
    ''' One handler serves both buttons and picks its branch by the sender's Name, keeping exactly
    ''' one of the pair checked. History opens only when a chart is set. Otherwise it switches back
    ''' to the data sheet without loading anything. The button text is passed to SubItemEnable, so
    ''' it must match that method's cases.
    ''' </summary>
    Private Sub btnData_Click(sender As Object, e As EventArgs) Handles btnHis.Click, btnData.Click
        Select Case sender.Name
            Case btnData.Name
                btnData.Checked = True
                btnHis.Checked = False
                TreatmentSpread.ActiveSheetIndex = 0
                Call SubItemEnable(sender.Text)

            Case btnHis.Name
                If Trim(CurrentPatient.Chart) = "" Then
                    btnData.Checked = True
                    btnHis.Checked = False
                    TreatmentSpread.ActiveSheetIndex = 0
                Else
                    btnData.Checked = False
                    btnHis.Checked = True
                    TreatmentSpread.ActiveSheetIndex = 1
                    Call SubItemEnable(sender.Text)
                    Call HistoryLoad()
                End If
        End Select
    End Sub

#End Region

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Call HistoryLoad()
    End Sub

    ''' <summary>
    ''' NTPLoad runs only while FormLoadChk is True, so changes to the selection while it is False
    ''' do not reload anything.
    ''' </summary>
    Private Sub cmbShift_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShift.SelectedIndexChanged
        If FormLoadChk = True Then
            Call NTPLoad()
        End If
    End Sub

#Region "저장, 삭제, 출력"
    ''' <summary>
    ''' Saving runs mSave inside Transaction on DbConnection and then calls mSearch. Delete below
    ''' does not make any follow-up call.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Transaction(DbConnection, AddressOf mSave)
        Call mSearch()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Transaction(DbConnection, AddressOf mDelete)
    End Sub
#End Region

    ''' <summary>
    ''' Because this is a Structure, assigning it copies every field, so changing a copy leaves the
    ''' source unchanged.
    ''' </summary>
    Public Structure NursingRecord
        Dim Auto As Double
        Dim Saup As String
        Dim Chart As String
        Dim Ibymd As String
        Dim Ymd As String
        Dim Dup As Integer
        Dim Time As String
        Dim Teymd As String
        Dim Yuhyung As String
        Dim bsCode As String
        Dim Jinchal As String
        Dim Suname As String
        Dim Jumin As String
        Dim Nurse As String
        Dim Weymd As String
        Dim Neyong1 As String
        Dim Neyong2 As String
        Dim USERNAME As String
        Dim ntpsAuto As Double
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim NeyongRTF1 As String
        Dim NeyongRTF2 As String
        Dim inDate As String
        Dim Update As String
        Dim dcDate As String
        Dim upUser As String
        Dim dcUser As String
        Dim inSign As String
        Dim upSign As String
        Dim dcSign As String
        Dim inCert As String
        Dim upCert As String
        Dim dcCert As String
        Dim Etc6 As String
        Dim Etc7 As String
        Dim Etc8 As String
        Dim Etc9 As String
        Dim Etc10 As String
        Dim Shift As String
        Dim Sex As String
        Dim Age As String
        Dim oTime As String
        Dim oNeyong1 As String
        Dim oNeyong2 As String
        Dim oNurse As String
        Dim oImportant As String
    End Structure
End Class
