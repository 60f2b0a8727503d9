' Loads one day's vital-sign records for the current admission into the sprVital grid, then
' refreshes the history grid. mSearch picks the day from lblDay.Tag, or from the admission when
' the tag is blank. It reads the non-cancelled vs rows for that chart and day, copies each record
' into the next free grid row, and colours each numeric measurement using ranges fetched once per
' search. The sprVital_History TopChange handler calls History again with the date of the last
' loaded history row whenever the user scrolls to the bottom, so the history list grows in steps.
Imports cspModCommon
Imports cspModComSpread
Imports MySql.Data.MySqlClient

Partial Public Class frmVital
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Cancel defaults to True, so a plain call first runs mCancel. The grid is always rebuilt from
    ''' the database, and EditExists is cleared so the freshly loaded rows count as unedited.
    ''' </summary>
    Sub mSearch(Optional Cancel As Boolean = True)
        Dim dt As DataTable
        Dim SQL As String
        Dim i As Integer = 0
        Dim ymd As String

        EditExists = False

        If Cancel Then mCancel()

        With sprVital.Sheets(0)
            Dim Chart As String

            Chart = _admission.Chart

            ' A non-blank tag on lblDay overrides the admission's own day. The trimmed text is
            ' used both for the query and for the date shown in the grid.
            If Trim(lblDay.Tag) <> "" Then
                ymd = Trim(lblDay.Tag)
            Else
                ymd = _admission.Ymd
            End If

            ' Dropping to zero rows and then growing back to 30 discards every earlier cell value
            ' and colour, leaving 30 empty rows before any record is placed.
            .RowCount = 0
            .RowCount = 30
            ' Val turns the day text into a number and the mask inserts dashes, so an eight-digit
            ' value is shown as 4-2-2 digits. Only row 0 gets the date; the other rows leave this
            ' column empty.
            .Cells(0, .Columns("일자").Index).Value = Format(Val(ymd), "0000-00-00")

            ' The ranges are fetched once here and reused by every VSSValue call below, so each
            ' cell colour in one search is judged against the same set.
            Dim vssRanges = GetVSSRanges()

            SQL = " SELECT * FROM vs "
            ' Both values are escaped with MySqlHelper.EscapeString and a Nothing chart or day
            ' becomes an empty string, so the query never contains a null literal. Rows flagged
            ' vs_dc = '1' are excluded, and ascending vs_time fixes the order in which rows fill
            ' the grid.
            SQL = SQL + " WHERE vs_chart = '" & MySqlHelper.EscapeString(If(Chart, "")) & "' "
            SQL = SQL + " AND vs_ymd = '" & MySqlHelper.EscapeString(If(ymd, "")) & "' "
            SQL = SQL + " AND vs_dc <> '1' "
            SQL = SQL + " ORDER BY vs_time ASC "
            dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

            If dt.Rows.Count > 0 Then
                ' The grid gets one row per record plus 30, so 5 records give 35 rows and 30 blank
                ' rows are left after the data for new entries.
                .RowCount = dt.Rows.Count + 30

                For Each dr As DataRow In dt.Rows
                    Dim s As vitalSignRecord
                    s = vsReadFromRs(dr)

                    ' Each record goes into the first row whose time cell is empty, scanning from
                    ' row 0, and Exit For stops the scan once it is placed. Because the records
                    ' arrive sorted by time, the grid rows end up in time order.
                    For i = 0 To .RowCount - 1
                        If .Cells(i, .Columns("시간").Index).Value = "" Then

                            ' The C check box is ticked only when Etc3 is exactly "1"; any other
                            ' value, including blank, leaves it unticked.
                            .Cells(i, .Columns("C").Index).Value = IIf(s.Etc3 = "1", True, False)

                            .Cells(i, .Columns("시간").Index).Value = TimeSet(s.Time)
                            .Cells(i, .Columns("담당자").Index).Value = s.Nurse
                            ' The high blood-pressure column takes Hulap2 and the low column takes
                            ' Hulap1.
                            .Cells(i, .Columns("혈압고").Index).Value = s.Hulap2
                            .Cells(i, .Columns("혈압저").Index).Value = s.Hulap1
                            .Cells(i, .Columns("맥박").Index).Value = s.Maekbak
                            .Cells(i, .Columns("호흡").Index).Value = s.Hohup
                            .Cells(i, .Columns("체온").Index).Value = s.Cheon
                            .Cells(i, .Columns("체중").Index).Value = s.Weight
                            .Cells(i, .Columns("신장").Index).Value = s.Height
                            .Cells(i, .Columns("BMI").Index).Value = s.Bmi
                            .Cells(i, .Columns("BST").Index).Value = s.Glucose
                            .Cells(i, .Columns("SPO2").Index).Value = s.SPO2
                            .Cells(i, .Columns("InTake").Index).Value = s.inTake
                            .Cells(i, .Columns("Urine").Index).Value = s.Urine
                            .Cells(i, .Columns("Stools").Index).Value = s.Stools
                            .Cells(i, .Columns("Total Fluids").Index).Value = s.Fluids
                            .Cells(i, .Columns("Blood").Index).Value = s.Blood
                            .Cells(i, .Columns("Aspiration").Index).Value = s.Aspiration
                            .Cells(i, .Columns("Drainage").Index).Value = s.Drainage
                            .Cells(i, .Columns("Vomitus").Index).Value = s.Vomitus
                            .Cells(i, .Columns("비고").Index).Value = s.Etc4
                            .Cells(i, .Columns("Username").Index).Value = s.USERNAME
                            .Cells(i, .Columns("Auto").Index).Value = s.Auto
                            ' modCommon.getDate receives DateTime.MinValue as its second argument,
                            ' and the result is shown as year-month-day hour:minute:second.
                            .Cells(i, .Columns("입력일시").Index).Value = String.Format("{0:yyyy-MM-dd HH:mm:ss}", modCommon.getDate(s.inDate, DateTime.MinValue))
                            ' The colouring below handles every measured column the same way. A
                            ' numeric value is passed to VSSValue with an item key and the shared
                            ' ranges, and the result picks the colour. A non-numeric or blank
                            ' value gets the colour for "0". Several item keys differ from the
                            ' column names (BloodPressureHigh for 혈압고, TotalFluids for Total
                            ' Fluids), so adding a column means updating both names.
                            .Cells(i, .Columns("일괄").Index).Value = s.Etc1
                            If IsNumeric(s.Hulap2) Then
                                CellX(sprVital.Sheets(0), i, "혈압고").ForeColor = GetVSSResultColor(VSSValue("BloodPressureHigh", s.Hulap2, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "혈압고").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Hulap1) Then
                                CellX(sprVital.Sheets(0), i, "혈압저").ForeColor = GetVSSResultColor(VSSValue("BloodPressureLow", s.Hulap1, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "혈압저").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Maekbak) Then
                                CellX(sprVital.Sheets(0), i, "맥박").ForeColor = GetVSSResultColor(VSSValue("Pulse", s.Maekbak, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "맥박").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Hohup) Then
                                CellX(sprVital.Sheets(0), i, "호흡").ForeColor = GetVSSResultColor(VSSValue("Respiration", s.Hohup, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "호흡").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Cheon) Then
                                CellX(sprVital.Sheets(0), i, "체온").ForeColor = GetVSSResultColor(VSSValue("BodyTemp", s.Cheon, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "체온").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Weight) Then
                                CellX(sprVital.Sheets(0), i, "체중").ForeColor = GetVSSResultColor(VSSValue("Weight", s.Weight, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "체중").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Height) Then
                                CellX(sprVital.Sheets(0), i, "신장").ForeColor = GetVSSResultColor(VSSValue("Height", s.Height, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "신장").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Bmi) Then
                                CellX(sprVital.Sheets(0), i, "BMI").ForeColor = GetVSSResultColor(VSSValue("BMI", s.Bmi, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "BMI").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Glucose) Then
                                CellX(sprVital.Sheets(0), i, "BST").ForeColor = GetVSSResultColor(VSSValue("BST", s.Glucose, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "BST").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.SPO2) Then
                                CellX(sprVital.Sheets(0), i, "SPO2").ForeColor = GetVSSResultColor(VSSValue("SPO2", s.SPO2, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "SPO2").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.inTake) Then
                                CellX(sprVital.Sheets(0), i, "InTake").ForeColor = GetVSSResultColor(VSSValue("InTake", s.inTake, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "InTake").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Urine) Then
                                CellX(sprVital.Sheets(0), i, "Urine").ForeColor = GetVSSResultColor(VSSValue("Urine", s.Urine, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "Urine").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Stools) Then
                                CellX(sprVital.Sheets(0), i, "Stools").ForeColor = GetVSSResultColor(VSSValue("Stools", s.Stools, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "Stools").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Fluids) Then
                                CellX(sprVital.Sheets(0), i, "Total Fluids").ForeColor = GetVSSResultColor(VSSValue("TotalFluids", s.Fluids, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "Total Fluids").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Blood) Then
                                CellX(sprVital.Sheets(0), i, "Blood").ForeColor = GetVSSResultColor(VSSValue("Blood", s.Blood, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "Blood").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Aspiration) Then
                                CellX(sprVital.Sheets(0), i, "Aspiration").ForeColor = GetVSSResultColor(VSSValue("Aspiration", s.Aspiration, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "Aspiration").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Drainage) Then
                                CellX(sprVital.Sheets(0), i, "Drainage").ForeColor = GetVSSResultColor(VSSValue("Drainage", s.Drainage, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "Drainage").ForeColor = GetVSSResultColor("0")
                            End If
                            If IsNumeric(s.Vomitus) Then
                                CellX(sprVital.Sheets(0), i, "Vomitus").ForeColor = GetVSSResultColor(VSSValue("Vomitus", s.Vomitus, vssRanges))
                            Else
                                CellX(sprVital.Sheets(0), i, "Vomitus").ForeColor = GetVSSResultColor("0")
                            End If
                            Exit For
                        End If
                    Next
                Next
            End If

            ' The history list always starts from the admission's day, even when lblDay.Tag chose
            ' a different day above. This call passes False, while the scroll handler passes True.
            History(_admission.Ymd, False)

        End With

        ' Only the local reference to the query result is released here; the grid keeps its own
        ' copies of the values.
        dt = Nothing


    End Sub

    ''' <summary>
    ''' Loads the next page of history once the viewport's bottom row reaches the sheet's last row.
    ''' </summary>
    Private Sub sprVitalHis_TopChange(sender As Object, e As FarPoint.Win.Spread.TopChangeEventArgs) Handles sprVitalHis.TopChange
        ' This is the index of the last row visible in the first viewport. For example, on a
        ' 50-row sheet it is 49 when the final row is on screen.
        Dim nBottom As Integer = sprVitalHis.GetViewportBottomRow(0)

        With sprVitalHis.Sheets(0)

            ' An empty sheet is skipped, because the last-row lookup below would otherwise use
            ' index -1.
            If .RowCount >= 1 Then

                If nBottom = sprVitalHis.Sheets(0).RowCount - 1 Then

                    ' The date comes from the Tag of the last row's 일자 cell, not from its
                    ' displayed text. DirectCast requires History to have stored a vitalSignRecord
                    ' there, and a Tag of any other type throws.
                    Dim sYmd As String = DirectCast(.Cells(.RowCount - 1, .Columns("일자").Index).Tag, vitalSignRecord).Ymd
                    History(sYmd, True)
                End If
            End If

        End With

    End Sub

End Class
