' Loads a stored first-chart record for the current CalculationRecord into seven text boxes and
' lists past records for the same chart in sprHistory. DataLoad resets the header through Init
' (and the fields through InitText when YmdClear is set) and queries firstchart either by fc_auto
' or by the record's key fields plus the picked date. It then hands the newest row through
' fcReadFromDR to firstChartDataLoad and always finishes with HistoryLoad. The seven boxes share
' two-digit codes with the Enter-key lookup through ccSeek and with the panel clicks that fill
' Code and CodeText for sprJo_CellDoubleClick. _firstChartRecord holds the loaded record: Init
' zeroes its auto, InitText clears it, and a tagged load replaces it.
Imports cspModCommon.modCommon
Imports cspVarSetup.clsVarSetup
Imports cspCalculateStructure.clsCalculateStructure
Imports MySql.Data.MySqlClient

Partial Public Class frmFirstChart_
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Escapes a value for use inside a single-quoted MySQL literal; Nothing is turned into an
    ''' empty string first, so the concatenated WHERE clauses never receive a null.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' auto is taken as the raw column value, while every other field is concatenated with "" and
    ''' trimmed, so a DBNull column becomes an empty string instead of failing.
    ''' </summary>
    Private Function fcReadFromDR(ByVal dRc As DataRow) As fcRecord
        Dim ff = Function(fieldName As String) dRc(fieldName)
        Return New fcRecord With {
            .auto = ff("fc_auto"),
            .Saup = Trim(ff("fc_saup") & ""),
            .Chart = Trim(ff("fc_chart") & ""),
            .Suname = Trim(ff("fc_suname") & ""),
            .Weibgu = Trim(ff("fc_weibgu") & ""),
            .Yuhyung = Trim(ff("fc_yuhyung") & ""),
            .fymd = Trim(ff("fc_fymd") & ""),
            .Time = Trim(ff("fc_time") & ""),
            .Jinchal = Trim(ff("fc_jinchal") & ""),
            .Sex = Trim(ff("fc_sex") & ""),
            .Age = Trim(ff("fc_age") & ""),
            .cc = Trim(ff("fc_cc") & ""),
            .Pi = Trim(ff("fc_pi") & ""),
            .phx = Trim(ff("fc_phx") & ""),
            .shx = Trim(ff("fc_shx") & ""),
            .fhx = Trim(ff("fc_fhx") & ""),
            .ros = Trim(ff("fc_ros") & ""),
            .plan = Trim(ff("fc_plan") & ""),
            .InUser = Trim(ff("fc_inuser") & ""),
            .InDate = Trim(ff("fc_indate") & ""),
            .InSign = Trim(ff("fc_insign") & ""),
            .UpUser = Trim(ff("fc_upuser") & ""),
            .UpDate = Trim(ff("fc_update") & ""),
            .UpSign = Trim(ff("fc_upsign") & ""),
            .DcUser = Trim(ff("fc_dcuser") & ""),
            .DcDate = Trim(ff("fc_dcdate") & ""),
            .DcSign = Trim(ff("fc_dcsign") & ""),
            .Etc1 = Trim(ff("fc_etc1") & ""),
            .Etc2 = Trim(ff("fc_etc2") & ""),
            .Etc3 = Trim(ff("fc_etc3") & ""),
            .Etc4 = Trim(ff("fc_etc4") & ""),
            .Etc5 = Trim(ff("fc_etc5") & "")
        }
    End Function

    ''' <summary>
    ''' YmdClear resets the date picker from CalculationRecord.Ymd and clears the text fields; a
    ''' positive fcAuto loads that exact row and skips the unsaved-edit prompt.
    ''' </summary>
    Friend Sub DataLoad(Optional ByVal YmdClear As Boolean = True, Optional ByVal fcAuto As Integer = 0)
        Init(YmdClear)
        If YmdClear = True Then InitText()

        ' Formatted as eight digits so it compares directly with the stored fc_fymd text.
        Dim fymd As String = Format(dtpFirstYmd.Value, "yyyyMMdd")
        ' With no chart number nothing is queried; the fields are cleared and the history still
        ' reloads below.
        If CalculationRecord.Chart <> "" Then
            Dim SQL As String = " SELECT * FROM firstchart "
            If fcAuto > 0 Then
                SQL &= vbLf & " WHERE fc_auto = " & fcAuto
            Else
                SQL &= vbLf & " WHERE fc_saup = '" & SqlText(CalculationRecord.Saup) & "' "
                SQL &= vbLf & " AND fc_chart = '" & SqlText(CalculationRecord.Chart) & "' "
                SQL &= vbLf & " AND fc_yuhyung = '" & SqlText(CalculationRecord.Yuhyung) & "' "
                SQL &= vbLf & " AND fc_jinchal = '" & SqlText(CalculationRecord.Jinchal) & "' "
                SQL &= vbLf & " AND fc_weibgu = '" & SqlText(CalculationRecord.Weibgu) & "' "
                SQL &= vbLf & " AND fc_fymd = '" & fymd & "' "
            End If
            ' Appended after either WHERE branch, so rows with fc_dc = '1' are excluded whether
            ' the lookup is by auto or by key.
            SQL &= vbLf & " AND fc_dc <> '1' "
            ' In the key branch fc_fymd is already fixed, so the ordering only picks one row when
            ' several share the key and date; LIMIT 1 keeps at most one.
            SQL &= vbLf & " ORDER BY fc_fymd DESC "
            SQL &= vbLf & " LIMIT 1"
            Dim dt As DataTable = My_SELECT(DbConnection, SQL, "")
            If dt.Rows.Count > 0 Then
                ' Wrapped in a lambda so the row is read and shown only after the overwrite
                ' decision below.
                Dim LoadData = Sub()
                                   Dim fcR As fcRecord = fcReadFromDR(dt.Rows(0))
                                   Call firstChartDataLoad(fcR, True)
                               End Sub
                ' Only key-based loads can ask: when ValueChanged reports true, answering No loads
                ' the stored row, and Yes leaves the text boxes and _firstChartRecord as they are.
                If fcAuto = 0 AndAlso ValueChanged() Then
                    If Msg($"작성중인 항목이 있습니다.{vbCrLf}{vbCrLf}" &
                           $"작성중인 항목으로 유지하려면 `예`{vbCrLf}" &
                           "선택한 일자의 내용으로 덮어씌우려면 `아니오`를 선택하세요.",
                           MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                        Call LoadData()
                    End If
                Else
                    Call LoadData()
                End If
            End If
            ' Released whether or not a row matched.
            dt.Dispose()
        Else
            Call InitText()
        End If
        HistoryLoad()
    End Sub

    ''' <summary>
    ''' Without TagSet only the text boxes change and _firstChartRecord keeps its previous value.
    ''' </summary>
    Private Sub firstChartDataLoad(ByVal fcR As fcRecord, Optional ByVal TagSet As Boolean = False)
        With fcR
            txtCC.Text = .cc
            txtPI.Text = .Pi
            txtPHx.Text = .phx
            txtSHx.Text = .shx
            txtFHx.Text = .fhx
            txtROS.Text = .ros
            txtPlan.Text = .plan
        End With

        If TagSet = True Then _firstChartRecord = fcR
    End Sub

    ''' <summary>
    ''' Rebuilds sprHistory as a sky-blue header row per record, followed by one row per non-empty
    ''' section whose label comes from bhm and whose text spans the remaining columns.
    ''' </summary>
    Private Sub HistoryLoad()
        ' Emptying the sheet first keeps rows from the previous load from surviving a shorter
        ' result.
        sprHistory.Sheets(0).RowCount = 0

        '-- 과거력 로드
        Dim bFont As New Drawing.Font(sprHistory.Font, FontStyle.Bold)
        Dim SQL As String = ""
        SQL = " SELECT * FROM firstchart "
        SQL &= " WHERE fc_chart = '" & SqlText(CalculationRecord.Chart) & "' "
        ' Unless chkAll is checked, rows are limited to weibgu "2" when chkWe is checked and "1"
        ' otherwise; the query filters by chart but not by saup.
        If chkAll.Checked = False Then
            SQL &= " AND fc_weibgu = '" & If(chkWe.Checked = True, "2", "1") & "' "
        End If
        SQL &= " AND fc_dc <> '1' "
        SQL &= " ORDER BY fc_fymd DESC, fc_jinchal  "
        Dim dt As DataTable = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            ' Section labels are looked up once for the current record's Jinchal, not each row's.
            Dim bhm As cspModCommon.BaseListRecord.FirstChartHangMok = BaseListR.초진차트H(CalculationRecord.Jinchal)
            ' ii is the last row written; starting at -1 makes the first increment land on row 0.
            Dim ii As Integer = -1
            With sprHistory.Sheets(0)
                For Each x As DataRow In dt.Rows
                    Dim fcR As fcRecord = fcReadFromDR(x)

                    ii += 1
                    ' The sheet grows in blocks of 100 rows, and the surplus is trimmed after the
                    ' loop.
                    If ii >= .RowCount Then .RowCount += 100
                    ' The header row's first cell carries the whole fcRecord in its Tag.
                    .Cells(ii, 0).Tag = fcR
                    .Cells(ii, .Columns("사업").Index).Value = fcR.Saup
                    ' Val makes fymd a number and the mask inserts dashes, e.g. "12345678" becomes
                    ' "1234-56-78"; an empty value gives "0000-00-00".
                    .Cells(ii, .Columns("일자").Index).Value = Format(Val(fcR.fymd), "0000-00-00")
                    ' A time such as "0930" shows as "09:30"; an empty time stays empty.
                    .Cells(ii, .Columns("시간").Index).Value = If(fcR.Time = "", "", Strings.Left(fcR.Time, 2) & ":" & Mid(fcR.Time, 3, 2))
                    ' Only weibgu "1" shows 입원; any other value, including empty, shows 외래.
                    .Cells(ii, .Columns("외/입").Index).Value = If(fcR.Weibgu = "1", "입원", "외래")
                    .Cells(ii, .Columns("유형").Index).Value = CodeMyungSeek("유형", fcR.Yuhyung, False, "", False)
                    .Cells(ii, .Columns("진찰").Index).Value = fcR.Jinchal
                    .Cells(ii, 0, ii, .ColumnCount - 1).BackColor = Color.FromArgb(135, 206, 235)
                    For Each fcName In {"fc_cc", "fc_pi", "fc_phx", "fc_shx", "fc_fhx", "fc_ros", "fc_plan"}
                        ' Read straight from the row without trimming, unlike the fcRecord fields,
                        ' so whitespace-only text still produces a section row.
                        Dim fys As String = x(fcName) & ""
                        If fys <> "" Then
                            Dim fyf As String = ""

                            Select Case fcName
                                Case "fc_cc" : fyf = bhm.CC
                                Case "fc_pi" : fyf = bhm.PI
                                Case "fc_phx" : fyf = bhm.PHx
                                Case "fc_shx" : fyf = bhm.SHx
                                Case "fc_fhx" : fyf = bhm.FHx
                                Case "fc_ros" : fyf = bhm.ROS
                                Case "fc_plan" : fyf = bhm.PLAN
                            End Select

                            ii += 1
                            If ii >= .RowCount Then .RowCount += 100
                            .Cells(ii, .Columns("사업").Index).Font = bFont
                            .Cells(ii, .Columns("사업").Index).Value = fyf
                            .Cells(ii, .Columns("일자").Index).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                            .Cells(ii, .Columns("일자").Index).Value = fys
                            ' The text cell spans from column 1 to the last column, and the row
                            ' height is fitted to the wrapped text.
                            .AddSpanCell(ii, 1, 1, .ColumnCount - 1)
                            .Rows(ii).Height = .GetPreferredRowHeight(ii)
                        End If
                    Next
                Next
                ' Cuts RowCount back to the last row holding data, dropping the unused padding
                ' from the 100-row blocks.
                .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
            End With
        End If
    End Sub

    Private Sub chkWe_CheckedChanged(sender As Object, e As EventArgs) Handles chkWe.CheckedChanged, chkAll.CheckedChanged
        ' Reloads only while FormLoadChk is true.
        If FormLoadChk = True Then HistoryLoad()
    End Sub

    ''' <summary>
    ''' On Enter, the text between the last "/" and the caret is looked up with ccSeek under the
    ''' box's code; a hit replaces the "/" and that text with the result and swallows the Enter.
    ''' </summary>
    Private Sub txtSHx_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPI.KeyPress, txtPHx.KeyPress, txtSHx.KeyPress, txtFHx.KeyPress, txtROS.KeyPress, txtPlan.KeyPress, txtCC.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Dim t As DevComponents.DotNetBar.Controls.TextBoxX = sender

            Dim ccpPI As String = ""

            Select Case t.Name
                Case txtCC.Name
                    ccpPI = "02"

                Case txtPI.Name
                    ccpPI = "10"

                Case txtPHx.Name
                    ccpPI = "11"

                Case txtSHx.Name
                    ccpPI = "12"

                Case txtFHx.Name
                    ccpPI = "13"

                Case txtROS.Name
                    ccpPI = "14"

                Case txtPlan.Name
                    ccpPI = "18"
            End Select

            If ccpPI <> "" Then
                Dim selPos As Integer = t.SelectionStart
                ' With the caret at position 0 nothing is replaced and the Enter keeps its normal
                ' effect.
                If selPos > 0 Then
                    Dim frontText As String = Mid(t.Text, 1, selPos)
                    Dim backText As String = Mid(t.Text, selPos + 1)
                    Dim returnText As String = frontText

                    ' CR is removed and LF becomes a space before splitting; at least two parts
                    ' means the text before the caret contains at least one "/".
                    Dim fa() As String = Split(Replace(Replace(frontText, vbCr, ""), vbLf, " "), "/")
                    If fa.Length >= 2 Then
                        Dim seekText As String = fa(UBound(fa))
                        Dim resultText As String = ccSeek(ccpPI, seekText, True)
                        If seekText.Length > 0 AndAlso resultText <> "" Then
                            ' Example: front "abc/xy", seek "xy": cutting gives "abc/", reversing
                            ' gives "/cba", the single-count Replace drops the first "/", and
                            ' reversing back gives "abc", so the last "/" is removed.
                            returnText = StrReverse(Mid(returnText, 1, returnText.Length - seekText.Length))
                            returnText = StrReverse(Replace(returnText, "/", "", 1, 1))
                            t.Text = returnText & resultText & backText
                            ' The caret is placed right after the inserted result, ahead of
                            ' backText.
                            t.SelectionStart = (returnText & resultText).Length

                            e.Handled = True
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub txtCC_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPI.KeyDown, txtPHx.KeyDown, txtSHx.KeyDown, txtFHx.KeyDown, txtROS.KeyDown, txtPlan.KeyDown, txtCC.KeyDown
    End Sub


    ''' <summary>
    ''' Fills the header boxes from CalculationRecord and, when YmdClear is set, sets the date
    ''' picker from Ymd; an empty Ymd becomes "0000-00-00", fails IsDate, and falls back to today.
    ''' </summary>
    Private Sub Init(ByVal YmdClear As Boolean)
        항목이름불러오기()
        If CalculationRecord.Chart <> "" Then
            txtChart.Text = CalculationRecord.Chart
            txtSuname.Text = CalculationRecord.Suname
            txtWeibgu.Text = IIf(CalculationRecord.Weibgu = "1", "입원", "외래")
            txtYuhyung.Text = CodeMyungSeek("유형", CalculationRecord.Yuhyung, False, "", False)
            txtJinchal.Text = CalculationRecord.Jinchal & " " & doctorNameSeek(CalculationRecord.Jinchal, CalculationRecord.Ymd)
        Else
            txtChart.Text = Nothing
            txtSuname.Text = Nothing
            txtWeibgu.Text = Nothing
            txtYuhyung.Text = Nothing
        End If

        If YmdClear = True Then
            Dim ymd As String = Format(Val(CalculationRecord.Ymd), "0000-00-00")
            If IsDate(ymd) = False Then ymd = Format(Date.Now, "yyyy-MM-dd")
            dtpFirstYmd.Value = ymd
        End If
        dtpTime.Value = Date.Now

        ' Zeroes auto on the held record; a later tagged load replaces the whole record.
        _firstChartRecord.auto = 0
    End Sub

    Private Sub InitText()
        txtCC.Text = Nothing
        txtPI.Text = Nothing
        txtPHx.Text = Nothing
        txtSHx.Text = Nothing
        txtFHx.Text = Nothing
        txtROS.Text = Nothing
        txtPlan.Text = Nothing

        ' Unlike Init, drops the held record entirely.
        _firstChartRecord = Nothing
    End Sub

    ''' <summary>
    ''' Stores the clicked panel's section code and its box's current text in Code and CodeText for
    ''' sprJo_CellDoubleClick; the menu is shown only when ByEntryOpen is false.
    ''' </summary>
    Private Sub pnlROS_Click(sender As Object, e As EventArgs) Handles pnlCC.Click, pnlPI.Click, pnlPHx.Click, pnlSHx.Click, pnlFHx.Click, pnlROS.Click, pnlPlan.Click
        Select Case sender.name
            Case pnlCC.Name
                Code = "02"
                CodeText = txtCC.Text

            Case pnlPI.Name
                Code = "10"
                CodeText = txtPI.Text

            Case pnlPHx.Name
                Code = "11"
                CodeText = txtPHx.Text

            Case pnlSHx.Name
                Code = "12"
                CodeText = txtSHx.Text

            Case pnlFHx.Name
                Code = "13"
                CodeText = txtFHx.Text

            Case pnlROS.Name
                Code = "14"
                CodeText = txtROS.Text

            Case pnlPlan.Name
                Code = "18"
                CodeText = txtPlan.Text
        End Select

        If ByEntryOpen = False Then
            ctmsHangmok.Show(MousePosition)
        End If
    End Sub

    ''' <summary>
    ''' Appends column 3 of the double-clicked sprJo row to the box chosen by Code, then hides
    ''' pnlSearch.
    ''' </summary>
    Private Sub sprJo_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprJo.CellDoubleClick
        Dim t As DevComponents.DotNetBar.Controls.TextBoxX = Nothing
        Select Case Code
            Case "02"
                t = txtCC
            Case "10"
                t = txtPI
            Case "11"
                t = txtPHx
            Case "12"
                t = txtSHx
            Case "13"
                t = txtFHx
            Case "14"
                t = txtROS
            Case "18"
                t = txtPlan
        End Select

        With sprJo.Sheets(0)
            t.Text &= .Cells(e.Row, 3).Value
        End With

        pnlSearch.Visible = False
    End Sub

    ''' <summary>
    ''' Hides the search panel without changing any text.
    ''' </summary>
    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        pnlSearch.Visible = False
    End Sub

End Class
