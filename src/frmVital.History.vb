' Loads the vital-sign history grid for the current admission chart and colours each measure
' against minimum and maximum ranges read from baselist. History builds a query for up to 30 dates
' and writes one grid row per record. It calls GetVSSRanges once per load. Each numeric cell
' passes through VSSValue, which returns a sign of "0", "1" or "2", and GetVSSResultColor turns
' that sign into black, red or blue. The other handlers save or delete inside Transaction, reload
' through mSearch, copy a row's measures to the clipboard or a nursing record via GetVitalText,
' and save the graph series checkboxes.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspCalculateStructure.Improvements
Imports cspModels
Imports cspModels.Cs2002
Imports cspModels.cs2002006
Imports cspModels.cs2002003
Imports DevExpress.Utils.Extensions
Imports cspModels.Cs2002012
Imports cspModCommon
Imports cspModComSpread
Imports cspVarSetup
Imports MySql.Data.MySqlClient

Partial Public Class frmVital
    Inherits UserControl

    ''' <summary>
    ''' With nextHistory False the grid is cleared and filled from Ymd downward; with True the Ymd
    ''' date itself is excluded and rows are appended below the existing ones, so passing the oldest
    ''' date already shown pages further back.
    ''' </summary>
    Public Sub History(Ymd As String, Optional nextHistory As Boolean = False)
        ' Without a chart there is nothing to query, and the grid is left as it was, not cleared.
        If _admission.Chart = "" Then
            Exit Sub
        End If

        Dim iRs As DataTable

        Dim sSql As String
        Dim sOldYmd As String = ""

        ' The clear happens only on a fresh load, which lets an append call keep the rows already
        ' shown.
        If Not nextHistory Then
            sprVitalHis.Sheets(0).RowCount = 0
        End If

        ' Ranges are read once per load and reused for every cell instead of being queried row by
        ' row.
        Dim vssResults = GetVSSRanges()

        ' The derived table b picks up to 30 distinct dates; the outer query then returns every
        ' non-cancelled record on those dates, so one date may contribute many rows.
        sSql = " SELECT * FROM vs a, "
        sSql = sSql + "   (SELECT DISTINCT vs_ymd FROM vs "
        sSql = sSql + "     WHERE vs_chart = '" & MySqlHelper.EscapeString(_admission.Chart) & "' "
        ' The strict "<" in append mode stops the boundary date from being listed twice; the
        ' inclusive "<=" on a fresh load keeps it.
        sSql &= "       AND vs_ymd " & IIf(nextHistory, "<", "<=") & " '" & MySqlHelper.EscapeString(If(Ymd, "")) & "' "
        sSql = sSql + "       AND vs_dc <> '1' "
        ' The clause from cls열람.MakeQuery is appended inside the subquery, so it limits which
        ' dates are chosen, before LIMIT 30 applies.
        sSql = sSql + cls열람.MakeQuery("vs_ymd", _currentUser, _admission.Chart, "1")
        sSql = sSql + "       ORDER BY vs_ymd DESC LIMIT 30) b"
        sSql = sSql + " WHERE a.vs_chart = '" & MySqlHelper.EscapeString(_admission.Chart) & "' "
        sSql = sSql + " AND a.vs_ymd = b.vs_ymd "
        sSql = sSql + " AND a.vs_dc <> '1' "
        ' Newest date first, then newest time, then vs_auto descending for entries with the same
        ' time. The date-grouping logic below depends on this ordering.
        sSql = sSql + " ORDER BY a.vs_ymd DESC, a.vs_time DESC, a.vs_auto DESC "
        iRs = My_SELECT(DbConnection, sSql, WSREC.DBDir)
        ' No matching records leaves the sheet as it was: empty after a fresh load, unchanged
        ' after an append.
        If iRs.Rows.Count = 0 Then
            iRs = Nothing
            Exit Sub
        End If
        With sprVitalHis.Sheets(0)
            Dim dClr As Color                 '기본색상
            Dim nRow As Integer                   '스프레드 로우
            dClr = Color.FromArgb(180, 210, 255)                '기본색상

            ' Writing starts one row past the last row holding data, so appended records continue
            ' directly after the current history.
            nRow = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            .RowCount = .RowCount + iRs.Rows.Count + 100

            For Each iRow As DataRow In iRs.Rows
                nRow = nRow + 1
                Dim fItem = vsReadFromRs(iRow)

                ' Because rows arrive sorted by date, the date is written only on the first row of
                ' each date group and later rows of that date leave 일자 blank.
                If Trim(sOldYmd) <> Trim(fItem.Ymd) Then
                    .Cells(nRow, .Columns("일자").Index).Value = Dtrim(fItem.Ymd)
                    dClr = If(dClr <> Nothing, Nothing, Color.FromArgb(180, 210, 255))
                    sOldYmd = Trim(fItem.Ymd)
                End If
                ' The full record object rides on column 0 of the row, alongside the displayed
                ' values.
                .Cells(nRow, 0).Tag = fItem
                ' The C checkbox is ticked only when Etc3 is exactly "1".
                .Cells(nRow, .Columns("C").Index).Value = IIf(fItem.Etc3 = "1", True, False)   'true
                .Cells(nRow, .Columns("시간").Index).Value = TimeSet(fItem.Time)      '시간
                .Cells(nRow, .Columns("담당자").Index).Value = fItem.Nurse                         '담당자
                .Cells(nRow, .Columns("혈압고").Index).Value = fItem.Hulap2                        '혈압고
                .Cells(nRow, .Columns("혈압저").Index).Value = fItem.Hulap1                        '혈압저
                .Cells(nRow, .Columns("맥박").Index).Value = fItem.Maekbak                       '맥박
                .Cells(nRow, .Columns("호흡").Index).Value = fItem.Hohup                         '호흡
                .Cells(nRow, .Columns("체온").Index).Value = fItem.Cheon                         '체온
                .Cells(nRow, .Columns("체중").Index).Value = fItem.Weight                        '체중
                .Cells(nRow, .Columns("신장").Index).Value = fItem.Height                        '신장
                .Cells(nRow, .Columns("BMI").Index).Value = fItem.Bmi                           'BMI
                .Cells(nRow, .Columns("BST").Index).Value = fItem.Glucose                       'BST
                .Cells(nRow, .Columns("SPO2").Index).Value = fItem.SPO2                        'SPO2
                .Cells(nRow, .Columns("InTake").Index).Value = fItem.inTake                     'InTake
                .Cells(nRow, .Columns("Urine").Index).Value = fItem.Urine                      'Urine
                .Cells(nRow, .Columns("Stools").Index).Value = fItem.Stools                     'Stools
                .Cells(nRow, .Columns("Total Fluids").Index).Value = fItem.Fluids              'Fluids
                .Cells(nRow, .Columns("Blood").Index).Value = fItem.Blood                    'Blood
                .Cells(nRow, .Columns("Aspiration").Index).Value = fItem.Aspiration              'Aspiration
                .Cells(nRow, .Columns("Drainage").Index).Value = fItem.Drainage                'Drainage
                .Cells(nRow, .Columns("Vomitus").Index).Value = fItem.Vomitus                'Vomitus
                .Cells(nRow, .Columns("비고").Index).Value = fItem.Etc4                      '비고
                .Cells(nRow, .Columns("Username").Index).Value = fItem.USERNAME                    'Username
                .Cells(nRow, .Columns("Auto").Index).Value = fItem.Auto                        'Auto
                ' DateTime.MinValue is passed to getDate as its fallback, and the result is
                ' formatted as a full date and time string.
                .Cells(nRow, .Columns("입력일시").Index).Value = String.Format("{0:yyyy-MM-dd HH:mm:ss}", getDate(fItem.inDate, DateTime.MinValue)) '입력일자
                .Cells(nRow, .Columns("일괄").Index).Value = fItem.Etc1


                '혈압고
                If IsNumeric(fItem.Hulap2) Then
                    .CellX(nRow, "혈압고").ForeColor = GetVSSResultColor(VSSValue("BloodPressureHigh", fItem.Hulap2, vssResults))
                Else
                    .CellX(nRow, "혈압고").ForeColor = GetVSSResultColor("0")
                End If

                '혈압저
                If IsNumeric(fItem.Hulap1) Then
                    .CellX(nRow, "혈압저").ForeColor = GetVSSResultColor(VSSValue("BloodPressureLow", fItem.Hulap1, vssResults))
                Else
                    .CellX(nRow, "혈압저").ForeColor = GetVSSResultColor("0")
                End If

                '맥박
                If IsNumeric(fItem.Maekbak) Then
                    .CellX(nRow, "맥박").ForeColor = GetVSSResultColor(VSSValue("Pulse", fItem.Maekbak, vssResults))
                Else
                    .CellX(nRow, "맥박").ForeColor = GetVSSResultColor("0")
                End If

                '호흡
                If IsNumeric(fItem.Hohup) Then
                    .CellX(nRow, "호흡").ForeColor = GetVSSResultColor(VSSValue("Respiration", fItem.Hohup, vssResults))
                Else
                    .CellX(nRow, "호흡").ForeColor = GetVSSResultColor("0")
                End If

                '체온
                If IsNumeric(fItem.Cheon) Then
                    .CellX(nRow, "체온").ForeColor = GetVSSResultColor(VSSValue("BodyTemp", fItem.Cheon, vssResults))
                Else
                    .CellX(nRow, "체온").ForeColor = GetVSSResultColor("0")
                End If

                '체중
                If IsNumeric(fItem.Weight) Then
                    .CellX(nRow, "체중").ForeColor = GetVSSResultColor(VSSValue("Weight", fItem.Weight, vssResults))
                Else
                    .CellX(nRow, "체중").ForeColor = GetVSSResultColor("0")
                End If

                '신장
                If IsNumeric(fItem.Height) Then
                    .CellX(nRow, "신장").ForeColor = GetVSSResultColor(VSSValue("Height", fItem.Height, vssResults))
                Else
                    .CellX(nRow, "신장").ForeColor = GetVSSResultColor("0")
                End If

                'BMI
                If IsNumeric(fItem.Bmi) Then
                    .CellX(nRow, "BMI").ForeColor = GetVSSResultColor(VSSValue("BMI", fItem.Bmi, vssResults))
                Else
                    .CellX(nRow, "BMI").ForeColor = GetVSSResultColor("0")
                End If

                'BST
                If IsNumeric(fItem.Glucose) Then
                    .CellX(nRow, "BST").ForeColor = GetVSSResultColor(VSSValue("BST", fItem.Glucose, vssResults))
                Else
                    .CellX(nRow, "BST").ForeColor = GetVSSResultColor("0")
                End If

                'SPO2
                If IsNumeric(fItem.SPO2) Then
                    .CellX(nRow, "SPO2").ForeColor = GetVSSResultColor(VSSValue("SPO2", fItem.SPO2, vssResults))
                Else
                    .CellX(nRow, "SPO2").ForeColor = GetVSSResultColor("0")
                End If

                'InTake
                If IsNumeric(fItem.inTake) Then
                    .CellX(nRow, "InTake").ForeColor = GetVSSResultColor(VSSValue("InTake", fItem.inTake, vssResults))
                Else
                    .CellX(nRow, "InTake").ForeColor = GetVSSResultColor("0")
                End If

                'Urine
                If IsNumeric(fItem.Urine) Then
                    .CellX(nRow, "Urine").ForeColor = GetVSSResultColor(VSSValue("Urine", fItem.Urine, vssResults))
                Else
                    .CellX(nRow, "Urine").ForeColor = GetVSSResultColor("0")
                End If

                'Stools
                If IsNumeric(fItem.Stools) Then
                    .CellX(nRow, "Stools").ForeColor = GetVSSResultColor(VSSValue("Stools", fItem.Stools, vssResults))
                Else
                    .CellX(nRow, "Stools").ForeColor = GetVSSResultColor("0")
                End If

                'Total Fluids
                If IsNumeric(fItem.Fluids) Then
                    ' The key is "TotalFluids" without a space, while the column caption keeps the
                    ' space, so the two names must be changed independently.
                    .CellX(nRow, "Total Fluids").ForeColor = GetVSSResultColor(VSSValue("TotalFluids", fItem.Fluids, vssResults))
                Else
                    .CellX(nRow, "Total Fluids").ForeColor = GetVSSResultColor("0")
                End If

                'Blood
                If IsNumeric(fItem.Blood) Then
                    .CellX(nRow, "Blood").ForeColor = GetVSSResultColor(VSSValue("Blood", fItem.Blood, vssResults))
                Else
                    .CellX(nRow, "Blood").ForeColor = GetVSSResultColor("0")
                End If

                'Aspiration
                If IsNumeric(fItem.Aspiration) Then
                    .CellX(nRow, "Aspiration").ForeColor = GetVSSResultColor(VSSValue("Aspiration", fItem.Aspiration, vssResults))
                Else
                    .CellX(nRow, "Aspiration").ForeColor = GetVSSResultColor("0")
                End If

                'Drainage
                If IsNumeric(fItem.Drainage) Then
                    .CellX(nRow, "Drainage").ForeColor = GetVSSResultColor(VSSValue("Drainage", fItem.Drainage, vssResults))
                Else
                    .CellX(nRow, "Drainage").ForeColor = GetVSSResultColor("0")
                End If

                'Vomitus
                If IsNumeric(fItem.Vomitus) Then
                    .CellX(nRow, "Vomitus").ForeColor = GetVSSResultColor(VSSValue("Vomitus", fItem.Vomitus, vssResults))
                Else
                    .CellX(nRow, "Vomitus").ForeColor = GetVSSResultColor("0")
                End If
            Next

            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

        End With

        iRs = Nothing

    End Sub

    ''' <summary>
    ''' Maps a sign from VSSValue to a colour: "1" above range gives red, "2" below range gives
    ''' blue, "0" gives black. Any other string falls through the Select and returns the default,
    ''' empty Color.
    ''' </summary>
    Public Function GetVSSResultColor(oSign As String) As Color '결과 값
        Dim fColor As Color
        Select Case oSign
            Case "0"
                fColor = Color.Black
            Case "1"
                fColor = Color.Red
            Case "2"
                fColor = Color.Blue
        End Select
        Return fColor

    End Function

    ''' <summary>
    ''' Builds measure-name to (min, max) pairs from baselist rows with bl_gubun 'VSS'. For example,
    ''' PulseMin "60" and PulseMax "100" produce the entry "Pulse" → (60, 100).
    ''' </summary>
    Private Function GetVSSRanges() As Dictionary(Of String, Tuple(Of Double, Double))
        Dim sSql = "SELECT bl_code, bl_myung FROM baselist WHERE bl_gubun = 'VSS'"
        Dim rs As IEnumerable(Of Baselist) = DpQuery(Of Baselist)(DbConnection, sSql, Nothing, "cs2002")

        Dim resultDict As New Dictionary(Of String, Tuple(Of Double, Double))
        Dim localDict As New Dictionary(Of String, Double)

        For Each henodeCode As Baselist In rs
            ' Val reads the leading number of bl_myung and gives 0 for non-numeric text. A
            ' duplicate code keeps the last value read.
            localDict(henodeCode.Code) = Val(henodeCode.Myung)
        Next

        ' Links each measure key used by History to the pair of baselist codes holding its bounds.
        Dim codeList As New Dictionary(Of String, Tuple(Of String, String)) From {
            {"BloodPressureHigh", Tuple.Create("BloodPressureHighMin", "BloodPressureHighMax")},
            {"BloodPressureLow", Tuple.Create("BloodPressureLowMin", "BloodPressureLowMax")},
            {"Pulse", Tuple.Create("PulseMin", "PulseMax")},
            {"Respiration", Tuple.Create("RespirationMin", "RespirationMax")},
            {"Weight", Tuple.Create("WeightMin", "WeightMax")},
            {"Height", Tuple.Create("HeightMin", "HeightMax")},
            {"BodyTemp", Tuple.Create("BodyTempMin", "BodyTempMax")},
            {"BMI", Tuple.Create("BMIMin", "BMIMax")},
            {"BST", Tuple.Create("BSTMin", "BSTMax")},
            {"SPO2", Tuple.Create("SPO2Min", "SPO2Max")},
            {"InTake", Tuple.Create("InTakeMin", "InTakeMax")},
            {"Urine", Tuple.Create("UrineMin", "UrineMax")},
            {"Stools", Tuple.Create("StoolsMin", "StoolsMax")},
            {"TotalFluids", Tuple.Create("TotalFluidsMin", "TotalFluidsMax")},
            {"Blood", Tuple.Create("BloodMin", "BloodMax")},
            {"Aspiration", Tuple.Create("AspirationMin", "AspirationMax")},
            {"Drainage", Tuple.Create("DrainageMin", "DrainageMax")},
            {"Vomitus", Tuple.Create("VomitusMin", "VomitusMax")}
        }

        For Each henode In codeList
            Dim minCode As String = henode.Value.Item1
            Dim maxCode As String = henode.Value.Item2


            ' A measure gets a range only when both its Min and Max codes exist; with either
            ' missing, VSSValue treats it as unconfigured and colours it black.
            If localDict.ContainsKey(minCode) AndAlso localDict.ContainsKey(maxCode) Then
                resultDict(henode.Key) = Tuple.Create(localDict(minCode), localDict(maxCode))
            End If
        Next

        Return resultDict
    End Function

    ''' <summary>
    ''' Returns "1" above the maximum, "2" below the minimum and "0" otherwise. Both bounds count as
    ''' normal. With Pulse (60, 100): 110 gives "1", 50 gives "2", and 100 or 60 give "0".
    ''' </summary>
    Private Function VSSValue(Code As String, Value As String, vssRanges As Dictionary(Of String, Tuple(Of Double, Double))) As String
        If Not vssRanges.ContainsKey(Code) Then
            Return "0"

        End If

        Dim numMin As Double
        Dim numMax As Double
        Dim numValue As Double

        numValue = Val(Value)
        numMin = vssRanges(Code).Item1
        numMax = vssRanges(Code).Item2

        ' A range of (0, 0) means no limits were set, so every value is shown as normal.
        If numMin = 0 AndAlso numMax = 0 Then
            Return "0"

        End If

        If numValue > numMax Then
            Return "1" '높음

        ElseIf numValue < numMin Then
            Return "2" '낮음
        End If

        Return "0"
    End Function

    ''' <summary>
    ''' Turns a stored HHMM string into HH:MM after replacing spaces with zeros. For example, " 930"
    ''' becomes "0930" and then "09:30". Blank input gives an empty string.
    ''' </summary>
    Private Function TimeSet(TimeStr As String) As String
        If Trim(TimeStr) = "" Then
            Return ""
        End If
        TimeStr = Replace(TimeStr, " ", "0")
        TimeStr = Strings.Left(TimeStr, 2) & ":" & Mid(TimeStr, 3, 2)
        Return TimeStr
    End Function

    ''' <summary>
    ''' mSave(False) runs as the body of Transaction on DbConnection.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Transaction(DbConnection,
            Sub()
                mSave(False)
            End Sub)
    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        ' mDelete is handed to Transaction the same way as the save.
        Transaction(DbConnection, AddressOf mDelete)
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' Cancelling discards edits by running mSearch again with True.
        mSearch(True)
    End Sub

    Private Sub sprVital_TextTipFetch(sender As Object, e As TextTipFetchEventArgs) Handles sprVital.TextTipFetch
        With sprVital.Sheets(0)
            ' The tooltip appears only over column C; every other column has its tip suppressed.
            If e.Column = .Columns("C").Index Then
                e.TipText = vbCrLf & "`2019년 11월 1일`부터 적용되는 장기요양점검표 매칭구분 입니다." & vbCrLf & "선택한 항목이 장기요양점검표 작성시 자동으로 입력됩니다."
                e.ShowTip = True
            Else
                e.ShowTip = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads the grid stored in CellContextMenu.Tag and, for its active row, collects each
    ''' non-blank cell from the 혈압고 column through the 비고 column in sheet order. Each cell is
    ''' labelled with its header text, for example "[맥박]: 80". The lines are joined with CRLF.
    ''' Returns Nothing when the Tag holds no grid or every cell in range is blank. Columns moved
    ''' outside that range are silently left out.
    ''' </summary>
    Private Function GetVitalText() As String
        Dim pSprVital = CType(CellContextMenu.Tag, FpSpread)
        If pSprVital IsNot Nothing Then
            Dim sVital As New List(Of String)
            Dim pSheetView = pSprVital.Sheets(0)
            Dim pRow = pSheetView.ActiveRowIndex
            Dim startIndex As Integer = pSheetView.Columns("혈압고").Index
            For i = startIndex To pSheetView.Columns("비고").Index
                Dim itxt = Trim(CStr(pSheetView.Cells(pRow, i).Value))
                If itxt <> "" Then
                    ' Row 0 of the column header supplies the label, so the visible caption is
                    ' what ends up in the text.
                    Dim lbl = CStr(pSheetView.ColumnHeader.Cells(0, i).Value)
                    Dim tmpTxt = $"[{lbl}]: {itxt}"
                    sVital.Add(tmpTxt)
                End If
            Next
            pSheetView = Nothing
            If sVital.Count > 0 Then
                GetVitalText = Join(sVital.ToArray(), vbCrLf)
                Exit Function
            End If
        End If
        GetVitalText = Nothing
    End Function

    Private Sub 클립보드복사_Click(sender As Object, e As EventArgs) Handles 클립보드복사.Click
        Dim vitalTxt = GetVitalText()
        ' In VB a string compared with Nothing is treated as empty, so this test skips both a
        ' Nothing result and an empty one before the clipboard is set.
        If vitalTxt <> Nothing Then
            My.Computer.Clipboard.SetText(vitalTxt)
        End If

    End Sub

    ''' <summary>
    ''' Saves the active row's measures as a nursing record dated from the 일자 column and timed from
    ''' the 시간 column, after a confirmation that previews the text.
    ''' </summary>
    Private Sub 간호기록으로저장_Click(sender As Object, e As EventArgs) Handles 간호기록으로저장.Click
        Dim pSprVital = CType(CellContextMenu.Tag, FpSpread)
        If pSprVital IsNot Nothing Then
            Dim pSheetView = pSprVital.Sheets(0)
            ' Dashes are removed so the date is passed on as plain digits.
            Dim dDate = Trim(Replace(CStr(pSheetView.Cells(pSheetView.ActiveRowIndex, pSheetView.Columns("일자").Index).Value), "-", ""))
            ' Both grids show the date only on the first row of each date, so look upward for it.
            Dim dRow = pSheetView.ActiveRowIndex
            Do While dDate = "" AndAlso dRow > 0
                dRow -= 1
                dDate = Trim(Replace(CStr(pSheetView.Cells(dRow, pSheetView.Columns("일자").Index).Value), "-", ""))
            Loop
            ' When no date is found for the row, the admission Ymd is used as the record date.
            If dDate = "" Then dDate = _admission.Ymd
            ' The colon is removed, so "09:30" becomes "0930". Anything that is not exactly four
            ' characters is rejected below.
            Dim dTime = Trim(Replace(CStr(pSheetView.Cells(pSheetView.ActiveRowIndex, pSheetView.Columns("시간").Index).Value), ":", ""))
            Dim itxt = GetVitalText()
            ' The time is checked before the content, so a row with no time is reported as a time
            ' problem even when it also has no measures.
            If dTime = "" Or Len(dTime) <> 4 Then
                Msg("시간을 확인하세요.", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            If itxt Is Nothing Then
                Msg("전송할 내용이 없습니다.", MessageBoxButtons.OK, 1, "")
                Exit Sub

            End If

            ' Format with "0000-00-00" splits the numeric date as four, two and two digits for
            ' display, and the time is shown back as HH:MM.
            If Msg($"[{Format(Val(dDate), "0000-00-00")} {Strings.Left(dTime, 2)}:{Mid(dTime, 3, 2)}]의 기록을 간호기록으로 저장하겠습니까?{vbCrLf}{vbCrLf} ♤ 전송할 내용{vbCrLf}-----------------{vbCrLf}{itxt}", MessageBoxButtons.YesNo, 2, "") = DialogResult.Yes Then
                ' The success message appears only when nsSave_inTime returns True; on False
                ' nothing further is shown here.
                If frmNurseRecords.nsSave_inTime(_currentUser, EMRSign, EMRSignAuto, _admission.Saup, _admission.Chart, _admission.Yuhyung,
                                                 _admission.Jinchal, _admission.Suname, _admission.Sex, _admission.Nai,
                                                 dDate, dTime, _admission.Fymd, _admission.bsCode, _currentUser.Name, _currentUser.ID, Nothing, itxt, "", "ns") Then
                    Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")
                End If
            End If
            pSheetView = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Stores the state of the fourteen graph series checkboxes under the 바이탈그래프 group,
    ''' SeriesCheckN under key "SN". New series need both a checkbox and a matching call here.
    ''' </summary>
    Private Sub btnChkSave_Click(sender As System.Object, e As System.EventArgs) Handles btnChkSave.Click
        '바이탈그래프
        SaveCheckBox(SeriesCheck0, "바이탈그래프", "S0")
        SaveCheckBox(SeriesCheck1, "바이탈그래프", "S1")
        SaveCheckBox(SeriesCheck2, "바이탈그래프", "S2")
        SaveCheckBox(SeriesCheck3, "바이탈그래프", "S3")
        SaveCheckBox(SeriesCheck4, "바이탈그래프", "S4")
        SaveCheckBox(SeriesCheck5, "바이탈그래프", "S5")
        SaveCheckBox(SeriesCheck6, "바이탈그래프", "S6")
        SaveCheckBox(SeriesCheck7, "바이탈그래프", "S7")
        SaveCheckBox(SeriesCheck8, "바이탈그래프", "S8")
        SaveCheckBox(SeriesCheck9, "바이탈그래프", "S9")
        SaveCheckBox(SeriesCheck10, "바이탈그래프", "S10")
        SaveCheckBox(SeriesCheck11, "바이탈그래프", "S11")
        SaveCheckBox(SeriesCheck12, "바이탈그래프", "S12")
        SaveCheckBox(SeriesCheck13, "바이탈그래프", "S13")
    End Sub

End Class
