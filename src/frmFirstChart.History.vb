' Builds and drives the history grid of earlier first-visit charts for the current patient, and
' links it to the ten section text boxes. HistoryLoad queries the firstchart table and writes one
' coloured header row per record, tagged with its fcRecord, followed by one detail row per
' non-empty section. The double-click handler, the right-click handler and GetSelectedText read
' that Tag to tell header rows from detail rows. A title-panel click stores a section code and its
' text in the shared Code and CodeText fields, and sprJo_CellDoubleClick later uses Code to pick
' its target box. FormLoadChk blocks reloading of the grid while a record is being loaded into the
' form.
Imports cspModCommon
Imports cspModComSpread
Imports FarPoint.Win.Spread

Partial Class frmFirstChart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from scratch. RowCount is set to zero first so stale rows and spans are
    ''' dropped, then grows in blocks of 100 as rows are written, and is trimmed to the last row
    ''' holding data at the end.
    ''' </summary>
    Private Sub HistoryLoad()
        sprHistory.Sheets(0).RowCount = 0

        ' Static, so the bold font is built from the grid's font on the first call and reused by
        ' every later reload.
        Static Fnt As New Font(sprHistory.Font, FontStyle.Bold)

        '초진 내역을 읽는다.
        Dim SqlText As String = ""
        SqlText = " SELECT * FROM firstchart "
        ' The chart number goes through EscapeString before it is placed in quotes, and & "" turns
        ' a Nothing chart into an empty string.
        SqlText &= " WHERE fc_chart = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(ChartRecord.Chart & "") & "' "
        ' With chkAll unchecked, one visit type is shown: fc_weibgu '2' when chkWe is checked,
        ' otherwise '1'. Rows with fc_dc = '1' are excluded in both cases.
        If chkAll.Checked = False Then
            SqlText &= " AND fc_weibgu = '" & If(chkWe.Checked, "2", "1") & "' "
        End If
        SqlText &= " AND fc_dc <> '1' "
        ' Newest fc_fymd first, with ties ordered by fc_jinchal.
        SqlText &= " ORDER BY fc_fymd DESC, fc_jinchal  "

        Dim dt As DataTable = My_SELECT(DbConnection, SqlText, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            ' WRec is fetched once for ChartRecord.Jinchal and supplies the heading text of every
            ' detail row, whatever fc_jinchal the record itself has.
            Dim WRec = BaseListR.get_초진차트H(ChartRecord.Jinchal)
            ' Starts at -1 so the first increment lands on row 0. It is the index of the last
            ' written row, shared by header and detail rows.
            Dim RowCount As Integer = -1

            With sprHistory.Sheets(0)
                For Each dr As DataRow In dt.Rows
                    Dim rec As fcRecord = fcReadFromDR(dr)

                    RowCount += 1
                    ' Grows the sheet 100 rows at a time instead of one row at a time; the surplus
                    ' is cut off after the loop.
                    If RowCount >= .RowCount Then .RowCount += 100
                    ' Only header rows get a Tag. Detail rows leave column 0's Tag empty, which
                    ' the click handlers and GetSelectedText rely on.
                    .Cells(RowCount, 0).Tag = rec

                    .Cells(RowCount, .Columns("사업").Index).Value = rec.Saup
                    ' fc_fymd is read as a number and shown with dashes inserted. A four-digit
                    ' time such as 0930 is shown as 09:30, and an empty time stays blank.
                    .Cells(RowCount, .Columns("일자").Index).Value = Format(Val(rec.fymd), "0000-00-00")
                    .Cells(RowCount, .Columns("시간").Index).Value = If(rec.Time = "", "", Strings.Left(rec.Time, 2) & ":" & Mid(rec.Time, 3, 2))
                    .Cells(RowCount, .Columns("외/입").Index).Value = If(rec.Weibgu = "1", "입원", "외래")
                    .Cells(RowCount, .Columns("유형").Index).Value = CodeMyungSeek("유형", rec.Yuhyung, False, "", False)
                    .Cells(RowCount, .Columns("진찰").Index).Value = rec.Jinchal
                    .Cells(RowCount, 0, RowCount, .ColumnCount - 1).BackColor = Color.FromArgb(135, 206, 235)

                    ' Each of the ten section columns that has text adds one detail row under its
                    ' header, in this fixed order. Empty sections add no row.
                    For Each ColName In {"fc_cc", "fc_pi", "fc_phx", "fc_shx", "fc_fhx", "fc_ros", "fc_plan", "fc_se", "fc_lab", "fc_diag"}
                        Dim s As String = dr(ColName) & ""

                        If s <> "" Then
                            Dim SubjectText As String = ""

                            Select Case ColName
                                Case "fc_cc" : SubjectText = WRec.CC
                                Case "fc_pi" : SubjectText = WRec.PI
                                Case "fc_phx" : SubjectText = WRec.PHx
                                Case "fc_shx" : SubjectText = WRec.SHx
                                Case "fc_fhx" : SubjectText = WRec.FHx
                                Case "fc_ros" : SubjectText = WRec.ROS
                                Case "fc_plan" : SubjectText = WRec.PLAN
                                Case "fc_se" : SubjectText = WRec.Se
                                Case "fc_lab" : SubjectText = WRec.Lab
                                Case "fc_diag" : SubjectText = WRec.Diag
                            End Select

                            RowCount += 1
                            If RowCount >= .RowCount Then .RowCount += 100

                            .Cells(RowCount, .Columns("사업").Index).Font = Fnt
                            .Cells(RowCount, .Columns("사업").Index).Value = SubjectText

                            .Cells(RowCount, .Columns("일자").Index).HorizontalAlignment = CellHorizontalAlignment.Center
                            .Cells(RowCount, .Columns("일자").Index).Value = s

                            ' Spans the row from column 1 to the last column so the section text
                            ' gets the full width. The row height is then set from the content so
                            ' multi-line text shows whole.
                            .AddSpanCell(RowCount, 1, 1, .ColumnCount - 1) ' 여러줄 사업임.
                            .Rows(RowCount).Height = .GetPreferredRowHeight(RowCount)
                        End If
                    Next
                Next
                ' Removes the spare rows left by the 100-row growth, so the sheet ends right after
                ' the last row with data.
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            End With
        End If
    End Sub

    ''' <summary>
    ''' Both check boxes reload the grid, but only when FormLoadChk is True. Changes made while a
    ''' record is being loaded therefore do not trigger a query.
    ''' </summary>
    Private Sub chkWe_CheckedChanged(sender As Object, e As EventArgs) Handles chkWe.CheckedChanged, chkAll.CheckedChanged
        If FormLoadChk = False Then Exit Sub
        HistoryLoad()
    End Sub

    Private Sub txtSHx_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
txtCC.KeyPress, txtDIAG.KeyPress, txtPHX.KeyPress, txtSE.KeyPress, txtFHX.KeyPress, txtROS.KeyPress, txtPLAN.KeyPress, txtLAB.KeyPress, txtSHX.KeyPress, txtPI.KeyPress
        ' Only Enter triggers shortcut expansion; every other key passes through untouched.
        If e.KeyChar <> Chr(13) Then Exit Sub

        Dim rtb As RichTextBox = sender
        Dim Code As String = ""

        ' Each box maps to a fixed section code for ccSeek. The title panels and
        ' sprJo_CellDoubleClick use the same codes.
        Select Case rtb.Name
            Case txtCC.Name : Code = "02"
            Case txtPI.Name : Code = "10"
            Case txtPHX.Name : Code = "11"
            Case txtSHX.Name : Code = "12"
            Case txtFHX.Name : Code = "13"
            Case txtROS.Name : Code = "14"
            Case txtPLAN.Name : Code = "18"
            Case txtSE.Name : Code = "19"
            Case txtLAB.Name : Code = "20"
            Case txtDIAG.Name : Code = "21"
        End Select
        If Code = "" Then Exit Sub

        Dim curPlace As Integer = rtb.SelectionStart
        If curPlace > 0 Then
            Dim FrontText As String = Mid(rtb.Text, 1, curPlace)
            Dim BackText As String = Mid(rtb.Text, curPlace + 1)
            Dim Gesan As String = FrontText

            ' Searches only the text before the caret: CR is dropped, LF becomes a space, and the
            ' text is split on '/'. At least one '/' must come before the caret. Example: 'cough
            ' /ab' gives W = {'cough ', 'ab'} and SeekStr 'ab'.
            Dim W() As String = Split(Replace(Replace(FrontText, vbCr, ""), vbLf, " "), "/")

            If W.Length < 2 Then Exit Sub
            Dim SeekStr As String = W(UBound(W))
            Dim SeekRst As String = ccSeek(Code, SeekStr, True)
            If SeekStr.Length > 0 AndAlso SeekRst <> "" Then
                ' Cuts SeekStr off the end, then reverses the string so that Replace with count 1
                ' removes the last '/' rather than the first. With 'cough /ab', Gesan becomes
                ' 'cough ', and the ccSeek result and the text after the caret follow it.
                Gesan = StrReverse(Mid(Gesan, 1, Gesan.Length - SeekStr.Length))
                Gesan = StrReverse(Replace(Gesan, "/", "", 1, 1))

                rtb.Text = Gesan & SeekRst & BackText
                rtb.SelectionStart = (Gesan & SeekRst).Length
                ' Set only on a match, so the Enter key's line break is suppressed. When ccSeek
                ' finds nothing, Enter behaves normally.
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the item headings and their order for ChartRecord.Jinchal, then fills the patient
    ''' header fields from ChartRecord, or clears them when no chart is set.
    ''' </summary>
    Private Sub Init(YmdClear As Boolean)
        항목이름불러오기()
        Dim HangMokCode As String = 항목불러오기(ChartRecord.Jinchal)
        항목순서불러오기(HangMokCode)

        If ChartRecord.Chart <> "" Then
            txtChart.Text = ChartRecord.Chart
            txtSuname.Text = ChartRecord.Suname
            txtWeibgu.Text = IIf(ChartRecord.Weibgu = "1", "입원", "외래")
            txtYuhyung.Text = CodeMyungSeek("유형", ChartRecord.Yuhyung, False, "", False)
            txtJinchal.Text = ChartRecord.Jinchal & " " & doctorNameSeek(ChartRecord.Jinchal, ChartRecord.Ymd)
        Else
            txtChart.Text = Nothing
            txtSuname.Text = Nothing
            txtWeibgu.Text = Nothing
            txtYuhyung.Text = Nothing
        End If

        ' Only when YmdClear is True is the date taken from ChartRecord.Ymd. If the dashed value
        ' is not a valid date, today's date is used.
        If YmdClear Then
            Dim Ymd As String = Format(Val(ChartRecord.Ymd), "0000-00-00")
            If Not IsDate(Ymd) Then Ymd = Format(Date.Now, "yyyy-MM-dd")
            dtpFirstYmd.Value = CDate(Ymd)
        End If
        dtpTime.Value = Date.Now
        ' auto 0 marks that no saved chart is held; btnDel_Click passes this value to DeleteRoute.
        SavedFirstChart.auto = 0
    End Sub

    Private Sub InitText()
        txtCC.Text = Nothing
        txtPI.Text = Nothing
        txtPHX.Text = Nothing
        txtSHX.Text = Nothing
        txtFHX.Text = Nothing
        txtROS.Text = Nothing
        txtPLAN.Text = Nothing
        txtSE.Text = Nothing
        txtLAB.Text = Nothing
        txtDIAG.Text = Nothing

        ' Also resets SavedFirstChart, so the form stops referring to any previously saved chart.
        SavedFirstChart = Nothing
    End Sub

    ''' <summary>
    ''' Records the clicked section in the form-level Code and CodeText, then shows the item menu at
    ''' the mouse. With ByEntryOpen set, the fields are still updated but no menu appears.
    ''' </summary>
    Private Sub pnlROS_Click(sender As Object, e As EventArgs) Handles pnlCCTitle.Click, pnlDIAGTitle.Click, pnlPHXTitle.Click, pnlSHXTitle.Click, pnlSETitle.Click, pnlFHXTitle.Click, pnlROSTitle.Click, pnlPLANTitle.Click, pnlLABTitle.Click, pnlPITitle.Click
        Dim TitleName As Object = sender.name

        If TitleName = pnlCCTitle.Name Then
            Code = "02"
            CodeText = txtCC.Text
        ElseIf TitleName = pnlPITitle.Name Then
            Code = "10"
            CodeText = txtPI.Text
        ElseIf TitleName = pnlPHXTitle.Name Then
            Code = "11"
            CodeText = txtPHX.Text
        ElseIf TitleName = pnlSHXTitle.Name Then
            Code = "12"
            CodeText = txtSHX.Text
        ElseIf TitleName = pnlFHXTitle.Name Then
            Code = "13"
            CodeText = txtFHX.Text
        ElseIf TitleName = pnlROSTitle.Name Then
            Code = "14"
            CodeText = txtROS.Text
        ElseIf TitleName = pnlPLANTitle.Name Then
            Code = "18"
            CodeText = txtPLAN.Text
        ElseIf TitleName = pnlSETitle.Name Then
            Code = "19"
            CodeText = txtSE.Text
        ElseIf TitleName = pnlLABTitle.Name Then
            Code = "20"
            CodeText = txtLAB.Text
        ElseIf TitleName = pnlDIAGTitle.Name Then
            Code = "21"
            CodeText = txtDIAG.Text
        End If
        If ByEntryOpen Then Exit Sub
        ctmsHangmok.Show(MousePosition)
    End Sub

    Private Sub sprJo_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprJo.CellDoubleClick
        Dim rtb As RichTextBox = Nothing

        ' Uses the Code left by the last title-panel click to choose the box. Column 3 of the
        ' double-clicked row is then appended directly, with no separator, and the search panel is
        ' closed.
        Select Case Code
            Case "02" : rtb = txtCC
            Case "10" : rtb = txtPI
            Case "11" : rtb = txtPHX
            Case "12" : rtb = txtSHX
            Case "13" : rtb = txtFHX
            Case "14" : rtb = txtROS
            Case "18" : rtb = txtPLAN
            Case "19" : rtb = txtSE
            Case "20" : rtb = txtLAB
            Case "21" : rtb = txtDIAG
        End Select
        With sprJo.Sheets(0)
            rtb.Text &= .Cells(e.Row, 3).Value
        End With

        pnlSearch.Visible = False
    End Sub

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        pnlSearch.Visible = False
    End Sub

    Private Sub sprHistory_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHistory.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        With sprHistory.Sheets(0)
            ' Header rows carry a record with fymd set; detail rows have none and take the Else
            ' branch.
            If .RowCount = 0 Then Exit Sub
            Dim rec As fcRecord = CType(.Cells(e.Row, 0).Tag, fcRecord)

            If rec.fymd <> "" Then

                ' Choice 1 (반복) loads the record's content into the form through
                ' firstChartDataLoad. Choice 2 (수정) opens the saved record itself by its auto key.
                ' Any other answer does nothing.
                Select Case MyMsg(Format(Val(rec.fymd), "`0000년 00월 00일`") & "초진차트내역을 반복 또는 수정하시겠습니까?", "반복", "수정", "취소", 1, "누 리 메 디 컬 (주)")
                    Case 1
                        firstChartDataLoad(rec, False)
                    Case 2
                        ' FormLoadChk is turned off so check-box events cannot reload the grid
                        ' during the load. It is restored both on the refusal path and after
                        ' DataLoad.
                        FormLoadChk = False
                        ' Only records with the same fc_jinchal as the current form can be opened
                        ' for editing.
                        If ChartRecord.Jinchal <> rec.Jinchal Then
                            Msg("다른 진료실의 초진차트를 수정할 수 없습니다.", MessageBoxButtons.OK, 1, "")
                            FormLoadChk = True
                            Exit Sub
                        End If

                        Dim Ymd As String = Format(Val(rec.fymd), "0000-00-00")
                        ' The date picker is set only when fymd forms a valid date; otherwise it
                        ' keeps its value.
                        If IsDate(Ymd) Then dtpFirstYmd.Value = CDate(Ymd)

                        DataLoad(False, rec.auto)

                        FormLoadChk = True
                    Case Else
                        Exit Sub
                End Select
            Else
                ' Detail rows hold the heading in 사업 and the section text in 일자. The heading is
                ' matched to a title panel, ignoring case and '/' characters.
                Dim Sa As String = Replace(.Cells(e.Row, .Columns("사업").Index).Value, "/", "")
                Dim Ilza As String = .Cells(e.Row, .Columns("일자").Index).Value

                Dim rtb As RichTextBox = Nothing

                Select Case UCase(Sa)
                    Case Replace(UCase(pnlCCTitle.Text), "/", "") : rtb = txtCC
                    Case Replace(UCase(pnlPITitle.Text), "/", "") : rtb = txtPI
                    Case Replace(UCase(pnlPHXTitle.Text), "/", "") : rtb = txtPHX
                    Case Replace(UCase(pnlSHXTitle.Text), "/", "") : rtb = txtSHX
                    Case Replace(UCase(pnlFHXTitle.Text), "/", "") : rtb = txtFHX
                    Case Replace(UCase(pnlROSTitle.Text), "/", "") : rtb = txtROS
                    Case Replace(UCase(pnlPLANTitle.Text), "/", "") : rtb = txtPLAN
                    Case Replace(UCase(pnlSETitle.Text), "/", "") : rtb = txtSE
                    Case Replace(UCase(pnlLABTitle.Text), "/", "") : rtb = txtLAB
                    Case Replace(UCase(pnlDIAGTitle.Text), "/", "") : rtb = txtDIAG
                End Select
                If rtb Is Nothing Then Exit Sub

                Dim s As String = rtb.Text
                ' A blank or whitespace-only box is replaced by the text; otherwise the text is
                ' added on a new line.
                rtb.Text = If(Trim(s) = "", Ilza, s & vbCrLf & Ilza)

            End If
        End With
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        FirstChartSave()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DataLoad(True, 0)
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Passes the auto of the SavedFirstChart currently held, which Init sets to 0. The form is
        ' reloaded only when DeleteRoute returns True.
        If DeleteRoute(SavedFirstChart.auto) Then DataLoad(True, 0)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' The save prompt is skipped when ByEntryOpen is set. In every case the form closes, after
        ' saving if the user answers Yes.
        If Not ByEntryOpen Then
            If ValueChanged() Then
                If Msg("초진차트를 저장하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
                    btnSave_Click(Nothing, Nothing)
                End If
            End If
        End If
        Me.Close()
    End Sub

    Private Sub sprHistory_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHistory.CellClick
        ' Right clicks only; header clicks are ignored.
        If e.ColumnHeader Or e.Button <> System.Windows.Forms.MouseButtons.Right Then Exit Sub
        With sprHistory.Sheets(0)
            SetActiveCell_RClick(sender, e)
            ' Selects the whole clicked row unless IsBlockedSpread reports the grid as blocked.
            If IsBlockedSpread(sprHistory, 0) = False Then .AddSelection(e.Row, 0, 1, .ColumnCount)
            Dim rec As fcRecord = .Cells(e.Row, 0).Tag
            ' auto > 0 only on header rows of saved records. Delete is therefore offered only
            ' there, with the key kept in 삭제.Tag.
            Dim itemCondition = rec.auto > 0
            경과기록으로전송.Visible = _progressNoteSubject.HasObservers
            삭제.Visible = itemCondition
            If itemCondition Then 삭제.Tag = rec.auto

            ' No menu is shown when neither item would be visible, or when ByEntryOpen is set.
            If Not itemCondition AndAlso Not _progressNoteSubject.HasObservers Then Exit Sub
            If ByEntryOpen Then Exit Sub
            ctms.Show(MousePosition)
        End With
    End Sub

    Private Function GetSelectedText() As String
        Dim builder As New System.Text.StringBuilder
        With sprHistory.Sheets(0)
            ' Walks every row top to bottom and keeps those selected in the active column.
            For idx As Integer = 0 To .RowCount - 1
                If .IsSelected(idx, .ActiveColumnIndex) = True Then
                    Dim f = CType(.Cells(idx, 0).Tag, fcRecord)
                    If f.auto > 0 Then
                        ' Header rows become a bracketed date-and-time line.
                        builder.AppendLine(String.Format("[{0} {1}]",
                                                         f.fymd.ToShortDateString,
                                                         f.Time.ToShortTimeString))
                    Else
                        Dim gubun As String = CellX(sprHistory.Sheets(0), idx, "사업").Value
                        Dim content As String = CellX(sprHistory.Sheets(0), idx, "일자").Text?.Trim
                        ' Detail rows give a bullet with the heading, then each line of the
                        ' section text indented by two spaces. For example, text 'a' CRLF 'b'
                        ' yields '  a' and '  b'.
                        builder.AppendLine(String.Format("• {0}", gubun))
                        Dim lines() As String = content.Replace(vbCr, "").Split(vbLf)
                        Dim addedText = lines.Select(Function(t) $"  {t}")
                        builder.AppendLine(String.Join(vbCrLf, addedText))
                    End If
                End If
            Next
        End With
        ' Trimmed so the result has no leading or trailing blank lines.
        Return builder.ToString.Trim
    End Function

    Private Sub 경과기록으로전송_Click(sender As Object, e As EventArgs) Handles 경과기록으로전송.Click
        Dim text = GetSelectedText()
        ' Sends the assembled text to the observers held by _progressNoteSubject; the menu item is
        ' shown only when there are some.
        _progressNoteSubject.Notify(text)
    End Sub
End Class
