' Handles the events of the first-visit chart form: the history grid, the save, cancel, delete and
' exit buttons, the context menu, the phrase-code lookup panel, and saving the screen layout. Each
' history row keeps an fcRecord in the Tag of its first cell, and that record decides whether the
' row is a chart entry or a single section item. The FormLoadChk flag is shared between the edit
' path and dtpFirstYmd_ValueChanged, so that setting the date from code does not trigger a second
' load. Context-menu entries depend on the row type and on whether _progressNoteSubject has
' observers.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread

Partial Public Class frmFirstChart_
    Inherits DevComponents.DotNetBar.OfficeForm

#Region " 초진차트 구조체 "
    ''' <summary>
    ''' Holds one chart record as it is attached to a history row's Tag, so click handlers can read
    ''' the row's data without going back to the database.
    ''' </summary>
    Private Structure fcRecord
        Dim auto As Integer '자동번호
        Dim Saup As String
        Dim Chart As String
        Dim Suname As String
        Dim Weibgu As String
        Dim Yuhyung As String
        Dim fymd As String '일자
        Dim Time As String '시간
        Dim Jinchal As String '진료실
        Dim Sex As String '성별
        Dim Age As String '나이
        Dim cc As String
        Dim Pi As String
        Dim phx As String
        Dim shx As String
        Dim fhx As String
        Dim ros As String
        Dim plan As String
        Dim InUser As String
        Dim InDate As String
        Dim InSign As String
        Dim UpUser As String
        Dim UpDate As String
        Dim UpSign As String
        Dim DcUser As String
        Dim DcDate As String
        Dim DcSign As String
        Dim DC As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
    End Structure
#End Region

    '진행노트 subject (참조 순환 방지 목적) - 2025-05-28

    Private Sub sprHistory_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHistory.CellDoubleClick
        Dim mFcR As fcRecord
        Dim myRtn As Integer
        Dim sHaengmok As String
        Dim sYmd As String
        Dim textObject As DevComponents.DotNetBar.Controls.TextBoxX = Nothing

        With sprHistory.Sheets(0) '진료기록
            If e.ColumnHeader Then Exit Sub
            If .RowCount = 0 Then Exit Sub

            ' A row with no Tag gives a default record whose fymd is Nothing, and VB treats
            ' Nothing as equal to "", so such rows go to the section-item branch.
            mFcR = .Cells(e.Row, 0).Tag

            '해당행이 초진차트정보이면..
            If mFcR.fymd <> "" Then

                myRtn = MyMsg(Format(Val(mFcR.fymd), "`0000년 00월 00일`") & "초진차트내역을 반복 또는 수정하시겠습니까?" _
                               , "반복", "수정", "취소", 1, "샘플회사 (주)")

                ' Result 1 reloads the chart into the form through firstChartDataLoad with False.
                ' Result 2 opens the stored record for editing. Any other result does nothing.
                Select Case myRtn
                    Case 1
                        firstChartDataLoad(mFcR, False)

                    Case 2
                        ' Editing is refused unless the current exam room matches the room that
                        ' created the record.
                        If CalculationRecord.Jinchal <> mFcR.Jinchal Then
                            Msg("다른 진료실의 초진차트를 수정할 수 없습니다.", MessageBoxButtons.OK, 1, "")
                            Exit Sub
                        End If
                        FormLoadChk = False '데이터로드시 날짜변경 이벤트에 데이터로드 재수행 방지
                        ' Turns a stored value such as 20240105 into "2024-01-05". IsDate keeps a
                        ' malformed value from being assigned to the picker.
                        Dim strDate = Format(Val(mFcR.fymd), "0000-00-00")
                        If IsDate(strDate) Then dtpFirstYmd.Value = strDate
                        ' Loads the chosen record by its auto number while the date-change reload
                        ' is suppressed.
                        DataLoad(False, mFcR.auto)
                        FormLoadChk = True

                    Case Else
                        Exit Sub
                End Select
            Else ' 2023-10-27
                '더블클릭한 cell이 초진차트 5항목중 하나라면
                sHaengmok = Replace(.Cells(e.Row, .Columns("사업").Index).Value, "/", "")
                sYmd = .Cells(e.Row, .Columns("일자").Index).Value

                ' The item name and each panel caption are compared with slashes removed and in
                ' upper case, so "P/Hx" matches "PHX". The first match wins, and with no match
                ' textObject stays Nothing and nothing is changed.
                Select Case UCase(sHaengmok)
                    Case Replace(UCase(pnlCC.Text), "/", "") : textObject = txtCC
                    Case Replace(UCase(pnlPI.Text), "/", "") : textObject = txtPI
                    Case Replace(UCase(pnlPHx.Text), "/", "") : textObject = txtPHx
                    Case Replace(UCase(pnlSHx.Text), "/", "") : textObject = txtSHx
                    Case Replace(UCase(pnlFHx.Text), "/", "") : textObject = txtFHx
                    Case Replace(UCase(pnlROS.Text), "/", "") : textObject = txtROS
                    Case Replace(UCase(pnlPlan.Text), "/", "") : textObject = txtPlan
                End Select

                '해당 컨트롤이 있으면
                If Not textObject Is Nothing Then
                    With textObject
                        Dim txt = .Text
                        ' The date-column text replaces a blank box, or is added on a new line
                        ' after existing text.
                        .Text = If(Trim(txt) = "", sYmd, txt & vbCrLf & sYmd)
                    End With
                End If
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
        ' The form is reloaded only when DeleteRoute reports success, so a failed delete leaves
        ' the current edits on screen.
        If DeleteRoute(_firstChartRecord.auto) Then DataLoad(True, 0)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click

        ' A form opened by entry never asks to save. Otherwise the prompt appears only when
        ' ValueChanged detects edits.
        If ByEntryOpen = False Then
            If ValueChanged() Then
                If Msg("초진차트를 저장하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
                    btnSave_Click(Nothing, Nothing)
                End If
            End If
        End If
        ' The form closes whatever answer was given.
        Me.Close()

    End Sub

    Private Sub sprHistory_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHistory.CellClick
        Dim FR As fcRecord
        Dim IsFirstChart As Boolean

        ' Only right-clicks on body cells open the menu. Header clicks and left clicks are
        ' ignored.
        If e.ColumnHeader Or e.Button <> MouseButtons.Right Then Exit Sub

        With sprHistory.Sheets(0)

            Call SetActiveCell_RClick(sender, e)

            ' The whole clicked row is selected unless the grid is blocked, so the send action
            ' covers that row.
            If IsBlockedSpread(sprHistory, 0) = False Then
                .AddSelection(e.Row, 0, 1, .ColumnCount)
            End If

            FR = .Cells(e.Row, 0).Tag
            ' A positive auto number marks a saved chart entry. Other rows are section items.
            IsFirstChart = FR.auto > 0

            '진행노트로 전송 - 2025-05-28
            경과기록으로전송.Visible = _progressNoteSubject.HasObservers
            '항목(초진)에 대한 삭제
            삭제.Visible = IsFirstChart

            ' The record number is kept in the delete item's Tag for 삭제_Click. Item rows show the
            ' menu only when a progress-note observer exists.
            If IsFirstChart Then
                삭제.Tag = FR.auto
            Else
                'subscriber가 없으면 메뉴 출력 필요 없음
                If Not _progressNoteSubject.HasObservers Then Exit Sub
            End If

            If ByEntryOpen = False Then
                ctms.Show(System.Windows.Forms.Control.MousePosition)
            End If

        End With

    End Sub

#Region "진행노트로 전송"
    ''' <summary>
    ''' Builds text from every row that is selected in the active column. Chart rows become a
    ''' bracketed date and time header. Item rows become a bullet with the item name, followed by
    ''' its content.
    ''' </summary>
    Private Function GetSelectedText() As String
        Dim r As Integer
        Dim RowCount As Integer
        Dim sbResult As Text.StringBuilder
        Dim sHaengmok As String, tbYmd As String
        Dim FR As fcRecord

        With sprHistory.Sheets(0) '진료기록

            RowCount = .RowCount - 1
            sbResult = New Text.StringBuilder

            For r = 0 To RowCount

                If .IsSelected(r, .ActiveColumnIndex) Then

                    FR = .Cells(r, 0).Tag
                    If FR.auto > 0 Then '초진차트 정보

                        Dim strfymd = FR.fymd.ToShortDateString()
                        Dim strtime = FR.Time.ToShortTimeString()
                        sbResult.AppendLine($"[{strfymd} {strtime}]")
                    Else
                        sHaengmok = CellX(sprHistory.Sheets(0), r, "사업").Value
                        tbYmd = CellX(sprHistory.Sheets(0), r, "일자").Text?.Trim()

                        sbResult.AppendLine($"• {sHaengmok}")
                        '내용 들여쓰기
                        Dim splitText = tbYmd.Replace(vbCr, "").Split(vbLf)
                        ' Each content line gets a two-space indent, so "a" + CrLf + "b" becomes "
                        ' a" + CrLf + "  b".
                        Dim connectText = splitText.Select(Function(t) $"  {t}")
                        sbResult.AppendLine(String.Join(vbCrLf, connectText))

                    End If
                End If

            Next

            ' Trimming removes the trailing line break left by the last AppendLine.
            Return sbResult.ToString().Trim()

        End With
    End Function

    Private Sub 경과기록으로전송_Click(sender As Object, e As EventArgs) Handles 경과기록으로전송.Click

        ' The selected text is handed to whatever observers are subscribed to the subject. With no
        ' selection, an empty string is sent.
        Dim chartContent = GetSelectedText()

        '경과기록 subject
        _progressNoteSubject.Notify(chartContent)

    End Sub
#End Region

    Private Sub 삭제_Click(sender As Object, e As EventArgs) Handles 삭제.Click
        ' The Tag was set by sprHistory_CellClick for the row that was right-clicked. The history
        ' is refreshed only after a successful delete.
        If DeleteRoute(Val(삭제.Tag)) Then
            HistoryLoad()
        End If
    End Sub

    ''' <summary>Keeps the text of the section the menu was opened on as a phrase of that section's kind.</summary>
    Private Sub 약속등록_Click(sender As Object, e As EventArgs) Handles 약속등록.Click
        ' Nothing is stored when there is no section code or the text is blank.
        If Code = "" OrElse Trim(CodeText) = "" Then Exit Sub
        DllReflection("cspKicho.dll", "clsKicho").Jung(WSREC, DbConnection, UserRecord, Code, Trim(CodeText))
    End Sub

    Private Sub 약속조회ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 약속조회ToolStripMenuItem.Click
        Dim iX As Integer
        Dim strSql As String
        Dim dt As DataTable

        ' Moves the search panel onto the form itself at a fixed position so it shows above other
        ' controls.
        pnlSearch.Parent = Me
        pnlSearch.Location = New Point(50, 200)
        pnlSearch.BringToFront()

        Dim sfrc = BaseListR.초진차트H(CalculationRecord.Jinchal)

        ' Maps section codes to the headings configured for this exam room. An unlisted code
        ' leaves the previous title.
        Select Case Code
            Case "02" : pnlJoTitle.Text = sfrc.CC & " 약속 코드 조회"
            Case "10" : pnlJoTitle.Text = sfrc.PI & " 약속 코드 조회"
            Case "11" : pnlJoTitle.Text = sfrc.PHx & " 약속 코드 조회"
            Case "12" : pnlJoTitle.Text = sfrc.SHx & " 약속 코드 조회"
            Case "13" : pnlJoTitle.Text = sfrc.FHx & " 약속 코드 조회"
            Case "14" : pnlJoTitle.Text = sfrc.ROS & " 약속 코드 조회"
            Case "18" : pnlJoTitle.Text = sfrc.PLAN & " 약속 코드 조회"
        End Select

        With sprJo.Sheets(0)
            ' Clears old results first, so an empty query leaves an empty grid.
            If .RowCount > 0 Then .ClearRange(0, 0, .RowCount, .ColumnCount, True)
            .RowCount = 0
        End With

        pnlSearch.Visible = True
        ' The code is escaped before it is put into the SQL text, and Nothing becomes an empty
        ' string.
        strSql = " SELECT * FROM cc WHERE cc_gubun = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(Code, "")) & "' ORDER BY cc_code "
        dt = My_SELECT(DbConnection, strSql, "")

        If dt.Rows.Count > 0 Then
            iX = 0
            ' Column 0 holds the section code, which is kept for lookup but hidden.
            sprJo.Sheets(0).Columns(0).Visible = False '약속코드코드 보이지않음
            sprJo.Sheets(0).RowCount = dt.Rows.Count

            For Each dr As DataRow In dt.Rows
                With sprJo.Sheets(0)
                    .Cells(iX, 0).Value = Trim(dr("cc_gubun") & "")
                    .Cells(iX, 1).Value = Trim(dr("cc_code") & "")
                    .Cells(iX, 2).Value = Trim(dr("cc_etc1") & "")
                    .Cells(iX, 3).Value = Trim(dr("cc_myung") & "")
                End With

                iX = iX + 1
            Next
        End If

        dt.Dispose()
        dt = Nothing

    End Sub

    ''' <summary>
    ''' Sets the seven section captions from the current exam room's configuration. The double-click
    ''' matching compares against these captions.
    ''' </summary>
    Private Sub 항목이름불러오기()
        Dim sfrc = BaseListR.초진차트H(CalculationRecord.Jinchal)

        pnlCC.Text = sfrc.CC
        pnlPI.Text = sfrc.PI
        pnlPHx.Text = sfrc.PHx
        pnlSHx.Text = sfrc.SHx
        pnlFHx.Text = sfrc.FHx
        pnlROS.Text = sfrc.ROS
        pnlPlan.Text = sfrc.PLAN
    End Sub

    Private Sub dtpFirstYmd_ValueChanged(sender As Object, e As EventArgs) Handles dtpFirstYmd.ValueChanged
        ' Reloads on a date change only when FormLoadChk allows it.
        If FormLoadChk Then DataLoad(False, 0)
    End Sub

    Private Sub bBtn화면저장_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bBtn화면저장.ItemClick
        Dim myProperty As New My.MySettings

        ' Collects the current control sizes into the saved layout setting and persists it.
        ControlsSize_MakeCollection(Me, myProperty.FirstChart_화면저장)
        myProperty.Save()

        Msg("화면 저장되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub

    Private Sub bBtn화면초기화_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bBtn화면초기화.ItemClick
        Dim myProperty As New My.MySettings

        ' Clearing the stored layout means LoadSettings has nothing to apply the next time it
        ' runs.
        myProperty.FirstChart_화면저장 = Nothing
        myProperty.Save()

        Msg("화면 초기화되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub

    Private Sub LoadSettings()
        Dim myProperty As New My.MySettings

        ' Applies the saved control sizes to the form.
        ControlsSize_Load(Me, myProperty.FirstChart_화면저장)
    End Sub

End Class
