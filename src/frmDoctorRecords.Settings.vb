' Handles the doctor-records control's saved preferences, its IME toggle and the loading and
' display of past progress notes. HistoryYmd1 fills a list of note dates, and clicking or jumping
' to a date there goes through HisYmdSelect to ProgressRead. HistoryLoad_Keyword instead queries
' notes within a date range that match keywords. Both result sets are drawn by
' SprDisplay_ProgressNote, which appends rows to sprHis. AppendProgress and
' AppendProgressWithColor add text to txtProgress, either directly or as an IProgressNoteObserver
' receiving updates from _progressNoteSubject. Handlers guarded by FormLoadChk do nothing until
' that flag is set.
Imports pelnodexModCommon.CsDbCombo
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.clsCalculateStructureCommon
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Win.PluginInputMan
Imports pelnodexModCommon.MsgBoxEx
Imports pelnodexModCommon
Imports pelnodexModCommon.CsString
Imports pelnodexModComSpread
Imports MySql.Data.MySqlClient

Partial Public Class frmDoctorRecords
    Inherits System.Windows.Forms.UserControl
    Implements IDoctorRecord
    Implements IProgressNoteObserver

    Private Sub FontSettingLoad()
        cmbFontStyle.Text = mySet.DoctorRecord_FontSetting.FontFamily.Name
        iiFontSize.Value = Val(mySet.DoctorRecord_FontSetting.SizeInPoints)
        ' The box is focused and any selection collapsed before SelectionFont is set, so the saved
        ' font applies at the insertion point rather than to highlighted text.
        txtProgress.Focus()

        If Me.txtProgress.SelectionLength > 0 Then txtProgress.SelectionLength = 0
        txtProgress.SelectionFont = mySet.DoctorRecord_FontSetting
    End Sub

    Private Sub AllLoadSettingSave()
        mySet.DoctorRecord_AllLoad = chkAll.Checked
        ' Each tab keeps its own node checkbox setting, so the value is saved under the key for
        ' the tab that is showing when the user changes it.
        Select Case tabMain.SelectedTab.Name
            Case "tab_CodeList"
                mySet.DoctorRecord_NodeSet1 = chkNode.Checked
            Case "tab_JinchalList"
                mySet.DoctorRecord_NodeSet2 = chkNode.Checked
            Case Else
                mySet.DoctorRecord_NodeSet = chkNode.Checked
        End Select

        mySet.Save()
    End Sub

    Private Sub AllLoadSettingLoad()
        ' Values are read from a fresh settings instance rather than mySet.
        Dim set1 As New My.MySettings
        chkAll.Checked = set1.DoctorRecord_AllLoad
        Select Case tabMain.SelectedTab.Name
            Case "tab_CodeList"
                chkNode.Checked = set1.DoctorRecord_NodeSet1
            Case "tab_JinchalList"
                chkNode.Checked = set1.DoctorRecord_NodeSet2
            Case Else
                chkNode.Checked = set1.DoctorRecord_NodeSet
        End Select
    End Sub

    ''' <summary>
    ''' The setting is saved before ListLoad, and controls stay disabled while the list reloads.
    ''' </summary>
    Private Sub chkNode_CheckedChanged(sender As Object, e As EventArgs) Handles chkNode.CheckedChanged
        If FormLoadChk Then
            AllLoadSettingSave()
            ControlEanbled(False)
            ListLoad(False, False)
            ControlEanbled(True)
        End If
    End Sub

    Private Sub txtProgress_Enter(sender As Object, e As EventArgs) Handles txtProgress.Enter
        ImeSettingLoad()
        txtProgress.Focus()
    End Sub

    Private Sub sprHis_TopChange(sender As Object, e As TopChangeEventArgs) Handles sprHis.TopChange
        ' Scroll paging applies only to the sheet with this name, and is turned off once a keyword
        ' search has filled the grid, so scrolling does not add unfiltered notes to a filtered
        ' list.
        If sprHis.ActiveSheet.SheetName <> "과거내역" OrElse HistoryKeywordSearched Then Exit Sub

        Dim activeRow As Integer = sprHis.GetViewportBottomRow(0)
        With sprHis.Sheets(0)
            If .RowCount < 1 Then Exit Sub
            ' More notes are fetched only when the last row comes into view. The last row is a
            ' note's body row, which carries the same ProgressNoteModel tag as its header row.
            If activeRow <> sprHis.Sheets(0).RowCount - 1 Then Exit Sub
            If Not TypeOf .Cells.Item(.RowCount - 1, 1).Tag Is ProgressNoteModel Then Exit Sub

            ' The date of the last loaded note is the point from which ProgressRead continues.
            ProgressRead(Public_Main.JR, Public_Main.IT, CType(.Cells.Item(.RowCount - 1, 1).Tag, ProgressNoteModel).ymd, True, False, False)
        End With

    End Sub

    Private Sub mtxtPastYmd_KeyDown(sender As Object, e As KeyEventArgs) Handles mtxtPastYmd.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub

        Dim findYmd As String = mtxtPastYmd.Text
        If Not IsDate(findYmd) Then Exit Sub

        With sprHisYmd1.Sheets(0)
            Dim lastRow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            For i As Integer = 0 To lastRow
                ' This is a string comparison on yyyy-MM-dd text, and the list is sorted newest
                ' first. Rows later than the typed date are skipped, so the first row on or before
                ' it is selected. For example, a date falling between rows 0 and 1 skips row 0 and
                ' lands on row 1. The ordering holds only when the typed text uses the same
                ' layout.
                If Trim(.Cells(i, .Columns("과거일자").Index).Value) > findYmd Then Continue For

                sprHisYmd1.SetViewportTopRow(0, i)
                .SetActiveCell(i, .Columns("과거일자").Index)
                sprHisYmd1.Focus()
                Exit Sub
            Next
        End With
    End Sub


    Private Sub HisYmdSelect(Row As Integer)
        Dim sp As SheetView = sprHisYmd1.Sheets(0)
        If sp.RowCount = 0 Then Exit Sub
        ' A Row of -1 means use the sheet's active row.
        If Row = -1 Then Row = sp.ActiveRowIndex

        ' Removing the dashes turns the displayed date back into the yyyyMMdd form used by the
        ' database.
        Dim latestYmd As String = Replace(sp.Cells(Row, sp.Columns("과거일자").Index).Value, "-", "")
        ControlEanbled(False)

        ' The reload depends on the tab's caption text, while sprHis_TopChange checks the sheet
        ' name instead.
        Select Case tabMain.SelectedTab.Text
            Case "과거내역"
                ProgressRead(Public_Main.Jr, Public_Main.IT, latestYmd, False, True, True)
        End Select

        ControlEanbled(True)
        sp = Nothing
    End Sub

    Private Sub sprHisYmd1_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHisYmd1.CellClick
        If e.ColumnHeader = True Then Exit Sub

        HisYmdSelect(e.Row)
    End Sub

    Private Sub HistoryYmd1(Jr As pelnodexCalculateStructure.clsCalculateStructure.jrRecord)
        Dim allSaup As Boolean = chkAll.Checked
        sprHisYmd1.Sheets(0).RowCount = 0

        Dim sql As String = " SELECT prog_ymd, EXISTS(SELECT 1 FROM gh WHERE gh_saup = '00' AND gh_ymd = prog_ymd) ghexists FROM progressnote "
        sql &= " WHERE 1=1 "
        ' Unless all sites are requested, the query is limited to the patient record's Saup. The
        ' chart and ProgGubun filters always apply. GROUP BY yields one row per note date, and
        ' ghexists reports whether a gh row with saup '00' exists for that date.
        If Not allSaup Then
            sql = sql & " AND prog_saup = '" & MySqlHelper.EscapeString(If(Jr.Saup, "")) & "' "
        End If
        sql = sql & " AND prog_chart = '" & MySqlHelper.EscapeString(If(Jr.Chart, "")) & "' "
        sql = sql & " AND prog_gubun = '" & MySqlHelper.EscapeString(If(ProgGubun, "")) & "' "
        sql &= " AND prog_dc <> '1' "
        sql &= " GROUP BY prog_ymd  "
        sql &= " ORDER BY prog_ymd DESC "

        Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            With sprHisYmd1.Sheets(0)
                ' The sheet is sized for every returned row up front, but row only advances for
                ' values that parse as dates.
                .RowCount = dt.Rows.Count
                Dim row As Integer = -1
                For Each dr As DataRow In dt.Rows
                    Dim ymd As String = Trim(dr("prog_ymd") & "")
                    ' Format with "0000-00-00" adds dashes after the fourth and sixth digits of an
                    ' eight-digit yyyyMMdd number, so IsDate can check it.
                    If IsDate(Format(Val(ymd), "0000-00-00")) Then
                        Dim ymdDate As Date = CDate(Format(Val(ymd), "0000-00-00"))
                        row += 1
                        .Cells(row, .Columns("과거일자").Index).Value = Format(ymdDate, "yyyy-MM-dd")

                        ' A date with a matching gh row is shown in red. Otherwise Sundays
                        ' (Weekday 1 when weeks start on Sunday) are red and Saturdays (7) are
                        ' blue.
                        If Trim(dr("ghexists") & "") = "1" Then
                            .Cells(row, .Columns("과거일자").Index).ForeColor = Color.Red
                        Else
                            Select Case Weekday(ymdDate, FirstDayOfWeek.Sunday)
                                Case 1
                                    .Cells(row, .Columns("과거일자").Index).ForeColor = Color.Red
                                Case 7
                                    .Cells(row, .Columns("과거일자").Index).ForeColor = Color.Blue
                            End Select
                        End If
                    End If
                Next
                ' This trims the rows left empty by values that failed the date check.
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            End With
        End If
        dt = Nothing
    End Sub

    Private Sub HistoryLoad_Keyword(sDt As Date, eDt As Date, ListKeyword As List(Of String))
        Dim keywordFilter As New KeywordFilter
        keywordFilter.Keywords = ListKeyword
        sprHis.Sheets(0).RowCount = 0
        ' Setting this flag stops sprHis_TopChange from appending further pages to the keyword
        ' results.
        HistoryKeywordSearched = True

        Dim sql As String
        Dim allSaup As Boolean = chkAll.Checked
        Dim Jr As pelnodexCalculateStructure.clsCalculateStructure.jrRecord = DirectCast(Public_Main.Jr, pelnodexCalculateStructure.clsCalculateStructure.jrRecord)
        ' The delegate lets the keyword filter build its LIKE condition for whichever column name
        ' it is given; here that is prog_progress.
        Dim buildLikeClause As New FieldNameSelector(Of String, String)(AddressOf keywordFilter.BuildLikeClause)

        ' The dates are compared as yyyyMMdd strings, with both ends included. The doctor_myung
        ' subquery takes the most recent doctor row that was already valid on the note's date and
        ' had not ended before it (empty doctor_jungji or one on or after prog_ymd).
        sql = String.Format("SELECT prog_auto, prog_ymd, prog_weibgu, prog_yuhyung, prog_jinchal, prog_dup, 
                       prog_time, prog_indate, prog_progress, prog_rtf, prog_username, prog_etc3 
                      ,(SELECT user_name FROM member WHERE user_id = prog_username) username
                      ,(SELECT doctor_name FROM {0}.doctor 
                        WHERE doctor_code = prog_jinchal
                          AND doctor_ymd <= prog_ymd 
                          AND (doctor_jungji = '' OR doctor_jungji >= prog_ymd) 
                        ORDER BY doctor_ymd DESC 
                        LIMIT 1) doctor_myung      
                FROM progressnote 
                WHERE prog_gubun = '{1}' 
                  AND prog_chart = '{2}' 
                  AND prog_ymd >= '{3}' 
                  AND prog_ymd <= '{4}' 
                  AND prog_dc <> '1' ", WSREC.DBDir, MySqlHelper.EscapeString(If(ProgGubun, "")), MySqlHelper.EscapeString(If(Jr.Chart, "")), Format(sDt, "yyyyMMdd"), Format(eDt, "yyyyMMdd"))

        If Not allSaup Then
            sql &= String.Format(" AND prog_saup = '{0}' ", MySqlHelper.EscapeString(If(Jr.Saup, "")))
        End If
        ' With an empty keyword list, no text condition is added, so every note in the range is
        ' returned.
        If keywordFilter.Keywords.Count > 0 Then
            sql = sql & " AND (" & buildLikeClause("prog_progress") & ") "
        End If
        sql &= " ORDER BY prog_ymd DESC, prog_time DESC, prog_weibgu ASC, prog_yuhyung ASC, prog_dup ASC "

        Dim dR As MySqlDataReader = MyReader(DbConnection, sql, WSREC.DBDir)
        If dR.HasRows Then
            SprDisplay_ProgressNote(dR, keywordFilter.Keywords)
        End If
        ' The reader is closed and disposed whether or not it returned rows.
        dR.Close()
        dR.Dispose()
    End Sub

    ''' <summary>
    ''' Rows are appended after the current RowCount, so callers either clear the sheet first or add
    ''' a further page. Each record takes two rows: a header row whose column 2 tag is "1" and a
    ''' rich-text body row whose column 2 tag is "0". Both rows carry the note in column 1's tag.
    ''' </summary>
    Private Sub SprDisplay_ProgressNote(dR As MySqlDataReader, Optional ListKeyword As List(Of String) = Nothing)
        sprHis.SuspendLayout()
        With sprHis.Sheets(0)
            Dim row As Integer = .RowCount
            While dR.Read()
                Dim note As New ProgressNoteModel
                Dim userName, doctorName, weibguName, yuhyungName As String
                Dim rowHeight As Integer

                ' The sheet grows 100 rows at a time, and the unused rows are removed at the end
                ' of the method.
                If row >= .RowCount Then .RowCount += 100

                note.auto = CInt(dR("prog_auto"))
                note.chart = Public_Main.JR.Chart
                note.ymd = Trim(dR("prog_ymd") & "")
                note.weibgu = Trim(dR("prog_weibgu") & "")
                note.yuhyung = Trim(dR("prog_yuhyung") & "")
                note.jinchal = Trim(dR("prog_jinchal") & "")
                note.dup = CInt(dR("prog_dup"))
                ' The time is the first four characters of prog_time. When that is blank,
                ' characters 9 to 12 of prog_indate are used instead.
                note.time = Strings.Left(Trim(dR("prog_time") & ""), 4)
                If Trim(note.time) = "" Then
                    note.time = Mid(Trim(dR("prog_indate") & ""), 9, 4)
                End If
                note.progress = Trim(dR("prog_progress") & "")
                note.rtf = Trim(dR("prog_rtf") & "")
                note.username = Trim(dR("prog_username") & "")
                note.etc3 = Trim(dR("prog_etc3") & "")

                userName = Trim(dR("username") & "")
                doctorName = Trim(dR("doctor_myung") & "")
                ' When the user id has no matching member name, the doctor name from the query is
                ' shown in its place.
                If userName = "" Then userName = doctorName

                weibguName = IIf(note.weibgu = "1", "입원", "외래")
                ' Codes other than those listed all fall to the last label.
                Select Case note.yuhyung
                    Case "04" : yuhyungName = "보험"
                    Case "05" : yuhyungName = "의급"
                    Case "07" : yuhyungName = "자보"
                    Case "08" : yuhyungName = "산재"
                    Case "09" : yuhyungName = "보험100%"
                    Case Else : yuhyungName = "일반"
                End Select

                .Cells(row, 1).Tag = note
                .Cells(row, 2).Tag = "1"
                ' The header row becomes a tree node keyed by prog_auto in column "C", and the
                ' body row below is attached to it as a sub-node.
                modComSpread.sNode_Create(sprHis.Sheets(0), row, .Columns("C").Index, CStr(note.auto), "", PlusHImage, MinusHImage, Nothing)
                .Cells(row, .Columns("작성일자").Index).Value = Format(Val(note.ymd), "0000-00-00") & " " & Format(Val(note.time), "00:00")
                .Cells(row, .Columns("작성일자").Index).ForeColor = Color.Blue
                .Cells(row, .Columns("작성자").Index).Value = String.Format("【{0}】☞『{1},{2}』/{3} {4}", userName, weibguName, yuhyungName, note.jinchal, doctorName)
                .Cells(row, .Columns("작성자").Index).ForeColor = IIf(note.weibgu = "1", Color.Blue, Color.FromArgb(192, 0, 192))
                .Cells(row, 0, row, .ColumnCount - 1).BackColor = Color.LightSteelBlue
                ' An etc3 value of "1" marks the date cell with a salmon background instead of the
                ' row colour.
                .Cells(row, .Columns("작성일자").Index).BackColor = IIf(note.etc3 = "1", Color.LightSalmon, Color.LightSteelBlue)

                row += 1
                ' The body row's column 1 spans two columns so the text cell is wider.
                .AddSpanCell(row, 1, 1, 2)
                .Cells(row, 1).Tag = note
                .Cells(row, 2).Tag = "0"
                modComSpread.sNode_SubCreate(sprHis.Sheets(0), row, .Columns("C").Index, CStr(note.auto), "", Nothing)
                .Cells(row, .Columns("작성일자").Index).CellType = New RichTextCellType With {.Multiline = True, .WordWrap = True, .ReadOnly = True, .ScrollBars = RichTextBoxScrollBars.Vertical, .MaxLength = 9999999}
                .Cells(row, .Columns("작성일자").Index).Locked = False
                .Cells(row, .Columns("작성일자").Index).HorizontalAlignment = CellHorizontalAlignment.Left
                If ListKeyword IsNot Nothing AndAlso ListKeyword.Count > 0 Then
                    ' When keywords are given, matches are highlighted in yellow. This applies to
                    ' stored RTF when present, or else to the plain progress text.
                    .Cells(row, .Columns("작성일자").Index).Value = If(note.rtf = "", clsSelectionTextColor.GetRTF_FromText(note.progress, ListKeyword.ToArray(), Color.Yellow), clsSelectionTextColor.GetRTF_FromRTF(note.rtf, ListKeyword.ToArray(), Color.Yellow))
                Else
                    .Cells(row, .Columns("작성일자").Index).Value = If(note.rtf = "", note.progress, note.rtf)
                End If
                .Cells(row, .Columns("C").Index).Locked = True

                rowHeight = CInt(.GetPreferredRowHeight(row, True))
                ' A body taller than the grid is capped at the grid height minus 100, limited to
                ' between 20 and 9999, and its row is tagged "S". For example, with a grid of 600
                ' and content of 900, the row height is 500.
                If sprHis.Height < rowHeight Then
                    .Rows(row).Height = Clamp(sprHis.Height - 100, 20, 9999)
                    .Rows(row).Tag = "S"
                Else
                    .Rows(row).Height = rowHeight
                    .Rows(row).Tag = ""
                End If

                row += 1
            End While

            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            ' With the node option off, the tree nodes are switched into hide mode after loading.
            If Not chkNode.Checked Then
                modComSpread.sNode_HideMode(sprHis.Sheets(0), 0, {.Columns("C").Index})
            End If
        End With
        sprHis.ResumeLayout()
    End Sub

    Private Sub dtiYmd_ValueChanged(sender As Object, e As EventArgs) Handles dtiYmd.ValueChanged
        If Not FormLoadChk Then Exit Sub
        ' Only changes the user makes while the picker has focus reload the chart. Changes made by
        ' code are ignored.
        If dtiYmd.Focused Then ProgressChartLoad(Public_Main.JR, dtiYmd.Value.ToString("yyyyMMdd"), True)
    End Sub

    Private Sub btn한영_Click(sender As Object, e As EventArgs) Handles btn한영.Click
        ' The stored mode is advanced by SetImeMode, since mode is passed ByRef, and the new mode
        ' is then saved. Each click therefore moves one step through the cycle.
        Dim mode As ImeMode = mySet.DoctorRecord_ImeMode

        SetImeMode(mode, True)
        mySet.DoctorRecord_ImeMode = mode
        mySet.Save()
    End Sub

    ''' <summary>
    ''' Cycle order: Hangul, then Alpha, then NoControl, then back to Hangul. Any mode outside the
    ''' first two becomes Hangul. For NoControl, the button shows regular black text; otherwise it
    ''' shows bold green text.
    ''' </summary>
    Private Sub SetImeMode(ByRef mode As ImeMode, Optional setNextImeMode As Boolean = False)
        If setNextImeMode = True Then
            Select Case mode
                Case ImeMode.Hangul : mode = ImeMode.Alpha
                Case ImeMode.Alpha : mode = ImeMode.NoControl
                Case Else : mode = ImeMode.Hangul
            End Select
        End If

        Select Case mode
            Case ImeMode.Hangul
                Call HanOn(txtProgress)
                btn한영.Text = "가"
            Case ImeMode.Alpha
                Call HanOff(txtProgress)
                btn한영.Text = "A"
            Case Else
                btn한영.Text = "한/영"
        End Select

        btn한영.TextColor = If(mode = ImeMode.NoControl, Color.Black, Color.Green)
        btn한영.Font = If(mode = ImeMode.NoControl, New Font(btn한영.Font, FontStyle.Regular), New Font(btn한영.Font, FontStyle.Bold))
        txtProgress.ImeMode = mode
    End Sub

    Public Sub AppendProgress(progress As String) Implements IDoctorRecord.AppendProgress
        If String.IsNullOrWhiteSpace(progress) Then Exit Sub

        ' An empty box has its whole content replaced. Otherwise the caret moves to the end, the
        ' RTF built from an empty string is inserted, and then the new text is added without its
        ' last line break.
        If String.IsNullOrWhiteSpace(txtProgress.Text.Trim()) Then
            txtProgress.Rtf = GetRtf(progress)
        Else
            txtProgress.Select(txtProgress.Text.Length, 0)
            txtProgress.SelectedRtf = GetRtf("")
            txtProgress.SelectedRtf = GetRTF_RemoveLastVbCrLf(GetRtf(progress))
        End If
    End Sub

    ''' <summary>
    ''' The text passed in is already RTF. It is assigned as is when the box is empty, and appended
    ''' after the separator otherwise.
    ''' </summary>
    Public Sub AppendProgressWithColor(progress As String) Implements IDoctorRecord.AppendProgressWithColor
        If String.IsNullOrWhiteSpace(progress) Then Exit Sub

        If String.IsNullOrWhiteSpace(txtProgress.Text.Trim()) Then
            txtProgress.Rtf = progress
        Else
            txtProgress.Select(txtProgress.Text.Length, 0)
            txtProgress.SelectedRtf = GetRtf("")

            ' The separator is inserted even when the incoming RTF turns out to have no visible
            ' text.
            If Not IsRtfEmpty(progress) Then
                txtProgress.SelectedRtf = GetRTFwithColor_RemoveLastVbCrLf(progress)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The RTF is loaded into a temporary RichTextBox, and its plain text is checked for being only
    ''' whitespace.
    ''' </summary>
    Public Function IsRtfEmpty(rtf As String) As Boolean
        Using rtb As New RichTextBox
            rtb.Rtf = rtf
            Return String.IsNullOrWhiteSpace(rtb.Text)
        End Using
    End Function

    ''' <summary>
    ''' These observer callbacks forward updates from the subject to the append methods.
    ''' </summary>
    Public Sub UpdateProgress(progress As String) Implements IProgressNoteObserver.UpdateProgress
        Call AppendProgress(progress)
    End Sub

    Public Sub UpdateProgressWithColor(progress As String) Implements IProgressNoteObserver.UpdateProgressWithColor
        Call AppendProgressWithColor(progress)
    End Sub

    Private Sub cmbJinchal_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbJinchal.SelectedValueChanged
        ListLoad(True, False)
    End Sub

    Private Sub chkSetFont_CheckedChanged(sender As Object, e As EventArgs) Handles chkSetFont.CheckedChanged
        Dim settings As New My.MySettings
        If chkSetFont.Checked Then
            ' The setting is stored as 1 or 0 rather than as a Boolean and is saved right away.
            settings.Jinchal_경과기록설정폰트적용 = 1
        Else
            settings.Jinchal_경과기록설정폰트적용 = 0
        End If
        settings.Save()
    End Sub

    Private Sub UnsubscribeFromProgressNotes()
        ' This detaches the control from the progress-note subject so it stops receiving updates.
        _progressNoteSubject.Unsubscribe(Me)
    End Sub
End Class
