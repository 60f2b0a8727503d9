' Handles the reception list and its spread: closing, holding, cancelling and un-completing
' reception rows, menu actions on the selected row, a filter row in the spread header, cell tips
' and auto-save of edited visit reasons. JdDelete reads the matching reception row, builds one
' filter string and hands it to JdUpdater, so the rows read and the rows written share the same
' keys. Header clicks fill the filter row (column-header row 1), either through the cmbSearch
' overlay, whose Tag holds the header cell being edited, or by cycling a check mark; SearchEvent
' then re-applies every filter from scratch. Timer1 is stopped while a visit-reason cell is edited
' and restarted when any edit ends.
Imports ComPublic.RefDoctor
Imports ehr.IByEntrySettings
Imports FarPoint.Excel
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspModCommon

Partial Public Class JdIbForm
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver
    Implements IPatientListView

    ''' <summary>
    ''' Escapes text with MySqlHelper.EscapeString before it goes inside a quoted SQL literal;
    ''' Nothing becomes an empty string, so callers can pass unset values without a null check.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

#Region "진료실 외래 종료 자료 Delete(입력 내역을 모두 삭제"
    ''' <summary>
    ''' Flags the exam_jupsu row and its exam_gumjinorder rows, all keyed by ejAuto, as
    ''' discontinued, stamping today's yyyyMMdd date and the current user; Chart and Ymd are not
    ''' used.
    ''' </summary>
    Private Sub GumJinDC(Chart As String, Ymd As String, ejAuto As Double)
        Dim SQL As String
        Dim DCDate As String = DateTime.Now.ToString("yyyyMMdd")
        Dim DCUser As String = SqlText(CurrentUser.ID)

        SQL = $" UPDATE exam_jupsu SET ej_dc = '1', ej_dcdate = '{DCDate}', ej_dcuser = '{DCUser}' WHERE ej_auto = {ejAuto} "

        My_EXECUTE(DbConnection, SQL, "exam")
        SQL = Nothing

        SQL = $" UPDATE exam_gumjinorder SET go_dc = '1', go_dcuser = '{DCUser}', go_dcdate = '{DCDate}' WHERE go_ejauto = {ejAuto} "

        My_EXECUTE(DbConnection, SQL, "exam")
    End Sub

    ''' <summary>
    ''' Acts only when auto-registration is on with interlock "2": the first row for the chart and
    ''' date whose jd_check is '0' or '3' is read, and a CANCEL state change is sent with etc15 as
    ''' key only if its etc14 is "1". Interlock "1" does nothing here. Errors are shown as a message
    ''' and are not rethrown.
    ''' </summary>
    Private Sub ddJsCancel(Chart As String, Ymd As String)
        Dim ddDB As String
        Dim jdReader As List(Of JdModel)

        '/* 똑딱 수납취소 시작 */
        If WSREC.AutoRegist Then
            Select Case WSREC.ARinterlockP
                Case "1"
                Case "2"
                    If Chart <> "" Then
                        jdReader = JdData.GetList("jd_etc14, jd_etc15", Nothing, Chart, Ymd, Nothing, Nothing, "AND (jd_check = '0' or jd_check = '3')")

                        If jdReader.Count > 0 Then
                            With jdReader(0)
                                Try
                                    If .etc14 = "1" Then
                                        ddDB = .etc15

                                        ' The external client may not exist, so the call is
                                        ' skipped rather than failing on Nothing.
                                        If Public_Main.clsDdocdoc Is Nothing = False Then
                                            Public_Main.clsDdocdoc.JupsuSangtaeChg("CANCEL", 0, False, ddDB)
                                        End If
                                    End If
                                Catch ee As Exception
                                    Msg(ee.Message, MessageBoxButtons.OK, 1, "")
                                End Try
                            End With
                        End If
                    End If
            End Select
        End If
        '/* 수납취소 끝 */
    End Sub

    '예외적으로 TC와 자비 동시 검사인 경우 보험, 비급여를 구분해야한다.
    Public Sub JdDelete(Saup As String, Chart As String, Yuhyung As String, Jinchal As String, Ymd As String, Optional saveGubun As Integer = 0, Optional bohunGubun As String = "")
        ' Returns silently if any of the five keys is blank. The read is limited to Jinchal only
        ' when the setup's kSetup10 is "M" or kSetup28 is "Y". The jd_etc4 filter is added only
        ' when Setup122 and Setup189 are both "Y" and Yuhyung is 04 or 05. saveGubun picks the
        ' action: 2 holds, 3 sets check 5, 4 undoes completion, and any other value, including the
        ' default 0, sets check 2 and notifies the interlock.
        Dim sTemp As String
        Dim bTemp As String
        Dim jRead As List(Of JdModel)

        Dim DDOCNo As String

        Dim ddDB As String
        Dim ddIDX As String
        Dim ddYunBong As Boolean

        '/* 필수항목 체크(Saup, Chart, Yuhyung, Jinchal, Ymd) */
        If Trim(Saup) = "" Or Trim(Chart) = "" Or Trim(Yuhyung) = "" Or Trim(Jinchal) = "" Or Trim(Ymd) = "" Then Exit Sub

        '/* 자격 */
        sTemp = If(UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y", Jinchal, Nothing)

        '/* 자동연계 진료과 구분 */
        bTemp = If(UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(Yuhyung) = "04" Or Trim(Yuhyung) = "05"), $" AND jd_etc4 = '{SqlText(bohunGubun)}' ", "")

        '/* 접수자료 읽어오기 */
        jRead = JdData.GetList("jd_chart, jd_time, jd_etc6, jd_etc9", Saup, Chart, Ymd, Yuhyung, sTemp, bTemp)

        ' With no reception row there is nothing to update. The external keys below come from the
        ' first row only.
        If jRead.Count = 0 Then
            Exit Sub
        End If

        With jRead(0)
            DDOCNo = .etc6
            ddIDX = .time
            ddDB = .etc9
            ' Prepending the check filter keeps the updater off rows already at state '4' or
            ' above. Example: " AND jd_etc4 = 'X' " becomes " AND jd_check < '4'  AND jd_etc4 =
            ' 'X' ".
            bTemp = " AND jd_check < '4' " & bTemp
        End With

        ' The writer gets the same keys and filter that were used for the read, so the update hits
        ' the rows just read, minus those excluded by the check filter.
        Dim writer = New JdUpdater(Saup, Ymd, Chart, Yuhyung, Jinchal, bTemp)

        ' If Setup40 starts with "Y", saveGubun 2 matches none of the branches below and ends in
        ' the Else branch, which sets jd_check '2' and notifies the interlock.
        If saveGubun = 2 And Mid(WSREC.Setup40, 1, 1) <> "Y" Then
            ' In this mode jd_time is also reset to the current HHmmss, for example 14:05:09 gives
            ' '140509'; ddIDX still holds the earlier time.
            If Me.IsJinryo AndAlso BaseListR.진료실.재저장시접수현재시간 Then
                writer.Update("jd_boryu = '1', jd_time = DATE_FORMAT(NOW(), '%H%i%s')", False)
            Else
                writer.Update("jd_boryu = '1'", False)
            End If
        ElseIf saveGubun = 3 Then
            '/* 취소저장 */
            writer.Update("jd_check = '5'", False)
        ElseIf saveGubun = 4 Then
            '/* 완료취소 */
            Goodoc_Cancel(Chart, Jinchal, ddIDX, ddDB, DDOCNo, Public_Main.clsGoodoc)

            ' Goodoc_Cancel runs first with the keys read before the update. The DC stamp uses
            ' yyyyMMddHHmmss, and this is the only call that passes True to Update.
            writer.Update($"jd_check='4' 
                         , jd_dcuser = '{SqlText(CurrentUser.ID)}'
                         , jd_dcdate = DATE_FORMAT(now(), '%Y%m%d%H%i%s')", True)

            ' Optometry rows for the chart and date are removed only when JuyoKwamok is "1".
            If WSREC.JuyoKwamok = "1" Then
                OptometryData.Delete(CurrentUser.ID, 0, Chart, Ymd)
            End If

            Goodoc_CancelConfirm(Chart, Jinchal, Public_Main.clsGoodoc)
        Else
            ' The default path marks the reception as '2'; the external notifications below depend
            ' on it.
            writer.Update("jd_check = '2'", False)

            If WSREC.AutoRegist Then
                Select Case WSREC.ARinterlockP
                    Case "1"
                        ' Interlock "1" passes mode "2" along with the keys taken from the first
                        ' reception row.
                        Goodoc_Setting("2", Chart, Jinchal, DDOCNo, ddIDX, Public_Main.clsGoodoc, ddDB)
                    Case "2"
                        Dim ddDocDocNo As String = ""
                        '/* 똑딱 수납처리*/
                        If Ddocdoc_JinComplete(ddDocDocNo, "2", Chart, Ymd, ddYunBong) = True Then
                            If ddYunBong = False Then
                                Public_Main.clsDdocdoc.JupsuSangtaeChg("COMPLETE", 0, False, ddDocDocNo)
                            End If
                        End If
                    Case Else
                End Select
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Both menu items share this handler. The active row's 검사항목 cell is passed with the record's
    ''' auto, chart and date, then mSearch reloads the list.
    ''' </summary>
    Private Sub 안검사항목변경JinryoWe_Click(sender As Object, e As EventArgs) Handles 안검사항목변경JinryoWe.Click, ctms_optometry_안검사항목변경.Click
        Dim arg_spr As SheetView = sprList.ActiveSheet

        ' An empty Chart means no usable record was resolved, so the handler stops.
        Dim JdIbR = GetJdR(arg_spr.SheetName, -1)
        If JdIbR.Chart = "" Then Exit Sub

        OptometryData.ChangeKind(Trim(arg_spr.Cells(arg_spr.ActiveRowIndex, arg_spr.Columns("검사항목").Index).Value), CurrentUser.ID, JdIbR.auto, JdIbR.Chart, JdIbR.Ymd)

        mSearch()
    End Sub

    Private Sub 검진대상자정보JinryoWe_Click(sender As Object, e As EventArgs) Handles 검진대상자정보JinryoWe.Click
        Dim JdR = GetJdR(sprList.ActiveSheet.SheetName, -1)
        If JdR.Chart = "" Then Exit Sub

        Me.ExamCheck(JdR.jdEtc23)
    End Sub

    ''' <summary>
    ''' Same behaviour as the JinryoWe item: only jdEtc23 of the resolved record is forwarded.
    ''' </summary>
    Private Sub 검진대상자정보JinryoGJ_Click(sender As Object, e As EventArgs) Handles 검진대상자정보JinryoGJ.Click
        Dim JdR = GetJdR(sprList.ActiveSheet.SheetName, -1)
        If JdR.Chart = "" Then Exit Sub

        Me.ExamCheck(JdR.jdEtc23)
    End Sub

    Private Sub ExamCheck(JdEtc23 As String)
        ' The class is loaded by reflection and called late-bound on every call. Val turns a
        ' non-numeric jdEtc23 into 0.
        DllReflection("cspEMRJupsu.dll", "clsEMRJupsu").ShowExamCheck(CurrentUser, "진료실", Val(JdEtc23))
    End Sub

    Private Sub 열람요청_진료외래_Click(sender As Object, e As EventArgs) Handles 열람요청_진료외래.Click
        Me.RequestReading()
    End Sub

    Private Sub 네임밴드출력JinryoWe_Click(sender As Object, e As EventArgs) Handles 네임밴드출력JinryoWe.Click
        Dim JdR = GetJdR(sprList.ActiveSheet.SheetName, -1)
        If JdR.Chart = "" Then Exit Sub

        Me.NameBandPrint(JdR)
    End Sub

    Private Sub 처방전출력JinryoWe_Click(sender As Object, e As EventArgs) Handles 처방전출력JinryoWe.Click
        Dim jdIbRecord = GetJdR(sprList.ActiveSheet.SheetName, -1)
        If jdIbRecord.Chart = "" Then Exit Sub

        Dim printManager = New ChPrintManager(jdIbRecord.Saup, jdIbRecord.Chart, jdIbRecord.Ymd, jdIbRecord.Jinchal)

        ' The print window opens only when TryGetYuhyung succeeds for the row's Yuhyung; otherwise
        ' a message is shown.
        If printManager.TryGetYuhyung(jdIbRecord.Yuhyung) Then
            printManager.ShowChPrint(CurrentUser, jdIbRecord.Yuhyung)
        Else
            Msg("처방전이 없습니다.!!", MessageBoxButtons.OK, 1, "")
        End If
    End Sub

    Private Sub 진료대기로전송_we_Click(sender As Object, e As EventArgs) Handles 진료대기로전송_we.Click
        Dim ci As JdIbRecord = GetJdR(sprList.ActiveSheet.SheetName, -1)
        If ci.Chart = "" Then Exit Sub

        ' jd_check = '2' already satisfies < '4'. Only the first matching row's jd_time is used as
        ' the key for the update.
        Dim jRead = JdData.GetList("jd_time", ci.Saup, ci.Chart, ci.Ymd, ci.Yuhyung, ci.Jinchal, $"
                       AND jd_check = '2' 
                       AND jd_check < '4'")
        Dim Idx As String = If(jRead.Count > 0, jRead(0).time, "")

        If Idx = "" Then
            Msg("접수 기록이 존재하지 않습니다.", MessageBoxButtons.OK, 1, "")
        Else
            Dim SQL As String

            ' Puts the row back to state '0' and stamps the updating user and yyyyMMddHHmmss,
            ' keyed by date, time, chart and Jinchal.
            SQL = $"
            UPDATE jd SET 
              jd_check = '0',
              jd_upuser = '{SqlText(CurrentUser.ID)}',
              jd_update = DATE_FORMAT(now(), '%Y%m%d%H%i%s')
            WHERE jd_ymd = '{SqlText(ci.Ymd)}'
            AND jd_time = '{SqlText(Idx)}'
            AND jd_chart = '{SqlText(ci.Chart)}'
            and jd_jinchal = '{SqlText(ci.Jinchal)}'"

            My_EXECUTE(DbConnection, SQL, WSREC.DBDir)

            Msg("진료대기로 상태로 변경되었습니다.", MessageBoxButtons.OK, 1, "")

            mSearch()
        End If
    End Sub

    ''' <summary>
    ''' Handles only clicks on the column header below its first layout row. The Tag of header row 1
    ''' picks the mode: an empty Tag opens the value drop-down, and "chk" cycles a check filter.
    ''' </summary>
    Private Sub sprList_CellClick(sender As Object, e As CellClickEventArgs) Handles sprList.CellClick
        If e.ColumnHeader = False Then Exit Sub

        Dim spr As SheetView = sprList.ActiveSheet
        If e.ActualRowLayoutIndex <= 0 Then Exit Sub
        Dim tag As String = Trim(spr.ColumnHeader.Cells(1, e.Column).Tag)

        If tag = "" Then
            Call cspModComSpread.modComSpread.SprHeader_Ctrl(sprList, e.Column, cmbSearch, sprList.ActiveSheetIndex, 1)
            cmbSearch.DropDownWidth = 60
            ' Keeps the header cell in the combo's Tag so TextChanged knows which filter cell to
            ' write.
            cmbSearch.Tag = spr.ColumnHeader.Cells(1, e.Column)

            ' The leading empty entry lets the user pick "no filter". Duplicates are skipped, so
            ' each cell value appears once.
            Dim list As List(Of String) = New List(Of String) From {""}
            Dim selectedText As String = Trim(spr.ColumnHeader.Cells(1, e.Column).Text)

            For i As Integer = 0 To spr.RowCount - 1
                Dim sText As String = Trim(spr.Cells(i, e.Column).Value)

                Dim rect = TextRenderer.MeasureText(sText, cmbSearch.Font)
                ' Widens the drop-down to the widest value, starting from 60. Example: text
                ' measured at 100 px gives 100 * 1.15 + 35 = 150.
                Dim rWidth As Integer = rect.Width * 1.15 + 35

                If rWidth > cmbSearch.DropDownWidth Then
                    cmbSearch.DropDownWidth = rWidth
                End If

                If list.Contains(sText) = False Then
                    list.Add(sText)
                End If
            Next

            list.Sort()

            cmbSearch.Items.AddRange(list.ToArray())
            cmbSearch.Text = selectedText
            cmbSearch.Visible = True
            cmbSearch.Focus()
        ElseIf tag = "chk" Then
            Dim s As String = Trim(spr.ColumnHeader.Cells(1, e.Column).Text)

            ' Cycles "" → ▣ → □ → "". SearchEvent keeps only checked rows for ▣ and only unchecked
            ' rows for □.
            Select Case s
                Case "" : s = "▣"
                Case "▣" : s = "□"
                Case "□" : s = ""
            End Select

            spr.ColumnHeader.Cells(1, e.Column).Value = s

            SearchEvent(e.Column)
        End If
    End Sub

    ''' <summary>
    ''' Works only on the LIST sheet and the column named "pState" plus Index; any exception, such
    ''' as a missing column, is ignored. The check mark is then matched against that column's Tag;
    ''' under "chk" it equals neither ▣ nor □, so no rows are hidden.
    ''' </summary>
    Public Sub pStateSearch(Index As Integer, bool As Boolean)
        Dim spr = sprList.ActiveSheet

        If spr.SheetName = "LIST" Then
            Try
                Dim iColumn As Integer = spr.Columns("pState" & Index).Index
                spr.ColumnHeader.Cells(1, iColumn).Value = If(bool, "√", "")

                Me.SearchEvent(iColumn)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Every row is shown again first, then each non-empty filter cell is applied in column order.
    ''' Rows hidden by an earlier column are skipped, so the filters combine as AND. Visible rows
    ''' are renumbered on each filtered column, so the last filtered column's numbering stands.
    ''' </summary>
    Private Sub SearchEvent(selectedColumn As Integer)
        Dim isFullSearch As Boolean = Me.IsSearchAllColumn(selectedColumn)
        Dim displayService = DisplayChartInfoService.Create(Me)

        If isFullSearch Then displayService.Display(True)

        Dim spr As SheetView = sprList.ActiveSheet
        If spr.RowCount = 0 Then Exit Sub

        sprList.SuspendLayout()

        spr.RowHeader.Cells(0, 0, spr.RowCount - 1, 0).Value = Nothing
        spr.Rows(0, spr.RowCount - 1).Visible = True

        Dim rowHeaderCount As Integer = 0

        For col As Integer = 0 To spr.ColumnCount - 1
            Dim tag As String = Trim(spr.ColumnHeader.Cells(1, col).Tag)
            Dim sSearch As String = Trim(spr.ColumnHeader.Cells(1, col).Text)

            If sSearch = "" Then Continue For

            rowHeaderCount = 0

            For row As Integer = 0 To spr.RowCount - 1
                If spr.Rows(row).Visible = False Then Continue For

                Dim cText As String = Trim(spr.Cells(row, col).Value)

                Select Case tag
                    Case "", "combo"
                        ' Case-insensitive substring match: filter "kim" keeps "KIM01". An empty
                        ' cell is hidden by any non-empty filter.
                        If cText.IndexOf(sSearch, 0, cText.Length, StringComparison.InvariantCultureIgnoreCase) = -1 Then
                            spr.Rows(row).Visible = False
                        End If
                    Case "chk"
                        Select Case sSearch
                            Case "▣"
                                ' "True" or "1" counts as checked; any other value counts as
                                ' unchecked.
                                If Trim(cText) = "True" Or Trim(cText) = "1" Then

                                Else
                                    spr.Rows(row).Visible = False
                                End If
                            Case "□"
                                If Trim(cText) = "True" Or Trim(cText) = "1" Then
                                    spr.Rows(row).Visible = False
                                End If
                        End Select
                End Select

                If spr.Rows(row).Visible Then
                    rowHeaderCount += 1
                    spr.RowHeader.Cells(row, 0).Value = rowHeaderCount
                End If
            Next
        Next

        sprList.ResumeLayout()

        If isFullSearch = False Then DisplayChartInfoService.Create(Me).Display()
    End Sub

    Private Sub cmbSearch_Enter(sender As Object, e As EventArgs) Handles cmbSearch.Enter
        cmbSearch.ImeMode = ImeMode.Hangul
    End Sub

    Private Sub cmbSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbSearch.KeyDown
        ' Enter moves focus to column 0 of the first row still visible after filtering.
        If e.KeyCode = Keys.Enter Then
            With sprList.ActiveSheet
                For row As Integer = 0 To .RowCount - 1
                    If .Rows(row).Visible Then
                        sprList.Focus()
                        .SetActiveCell(row, 0)
                        Exit For
                    End If
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Items are cleared because the next header click appends with AddRange. Visible is set False
    ''' before Text, so TextChanged ignores the reset.
    ''' </summary>
    Private Sub cmbSearch_Leave(sender As Object, e As EventArgs) Handles cmbSearch.Leave
        cmbSearch.Visible = False
        cmbSearch.Items.Clear()
        cmbSearch.Text = Nothing
    End Sub

    ''' <summary>
    ''' The Visible check keeps programmatic resets from rerunning the search.
    ''' </summary>
    Private Sub cmbSearch_TextChanged(sender As Object, e As EventArgs) Handles cmbSearch.TextChanged
        If cmbSearch.Visible = True Then
            Dim sValue As String = cmbSearch.Text
            Dim cell As FarPoint.Win.Spread.Cell = cmbSearch.Tag

            cell.Text = sValue

            SearchEvent(cell.Column.Index)
        End If
    End Sub

    ''' <summary>
    ''' Clears filter row 1 across every column and hides the overlay.
    ''' </summary>
    Private Sub SearchHeaderTextClear()
        Dim spr = sprList.ActiveSheet

        spr.ColumnHeader.Cells(1, 0, 1, spr.ColumnCount - 1).Value = Nothing
        cmbSearch.Text = ""
        cmbSearch.Visible = False
    End Sub

    ''' <summary>
    ''' Tips are off unless a Show call below enables them. Column tips apply to LIST, the consult
    ''' tip applies to every sheet, and the period tip gets the schedule date as yyyyMMdd.
    ''' </summary>
    Private Sub sprList_TextTipFetch(sender As Object, e As TextTipFetchEventArgs) Handles sprList.TextTipFetch
        e.ShowTip = False
        If e.ColumnHeader Then Exit Sub

        Dim tip As New SpreadTip(sprList.ActiveSheet, e)
        If tip.Selected = False Then Exit Sub

        Dim scheduleDate As String

        Select Case tip.SheetName
            Case "LIST"
                Select Case tip.ColTag
                    Case "보" : tip.Show협진()
                    Case "병실" : tip.Show픽업()
                End Select

                tip.Show외출외박()
        End Select

        tip.Show컨설트()

        Select Case tip.SheetName
            Case "LIST", "진료입원"
                Select Case tip.ColTag
                    Case "낙상", "욕창", "통증", "폐렴", "MMSE", "GDS", "CDR"
                        tip.Show공통서식()
                End Select
            Case "진료외래"
                tip.Show똑딱()
        End Select

        scheduleDate = Format(Public_Main.Schedule, "yyyyMMdd")
        tip.Show특정기간(scheduleDate)
    End Sub

    Private Sub 네임밴드출력_Click(sender As Object, e As EventArgs) Handles 네임밴드출력.Click
        Dim jdR As JdIbRecord
        Dim sheetName As String = ""

        ' Only these four tab tags are handled, and the tag is used directly as the sheet name.
        Select Case Tab_Main.SelectedTab.Tag
            Case "LIST", "PICKUP", "ACTING", "END"
                sheetName = Tab_Main.SelectedTab.Tag

                jdR = GetJdR(sheetName, -1)

                If jdR.Chart <> "" Then Me.NameBandPrint(jdR)
            Case Else

        End Select
    End Sub

    Private Sub Tab_Main_SelectedTabChanging(sender As Object, e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles Tab_Main.SelectedTabChanging
        ' The visit reason is saved before the tab changes, but only once FormLoadChk is set.
        If FormLoadChk = False Then Exit Sub
        SayuSave()
    End Sub

    '------------------------------------ 자동저장
    Private Sub sprList_EditModeOn(sender As Object, e As EventArgs) Handles sprList.EditModeOn
        With sprList.ActiveSheet
            ' For the column tagged 내원사유, Timer1 is paused during the edit and the cell's pre-edit
            ' value is kept in its Tag.
            If Trim(.Columns(.ActiveColumnIndex).Tag) = "내원사유" Then
                Timer1.Stop()
                .Cells(.ActiveRowIndex, .ActiveColumnIndex).Tag = Trim(.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value)
            End If
        End With
    End Sub

    Private Sub sprList_EditModeOff(sender As Object, e As EventArgs) Handles sprList.EditModeOff
        ' Saves after every edit, then restarts Timer1, even for columns whose edit never stopped
        ' it.
        SayuSave()

        Timer1.Start()
    End Sub

End Class
