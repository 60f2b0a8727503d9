' Loads the nursing records of the current chart into a history sheet, lists the dates that have
' records, and deletes records on request. History1 clears the sheet, refreshes the date list
' through HistoryYmd1 unless a date was clicked, and hands the rows from nsQuery to
' History1_SpreadDisplay. History1_SpreadDisplay writes one row per content line and stores a
' mapped NursingRecord in each row's 일자 tag. Get_nsR_ByRow and GetNsRList_Selected read those tags
' back, so rows without a tag are never acted upon. Deletions go through nsDayDelete, which checks
' permission, authorship and signature, then calls Ns_DC_Update and writes a log entry for each
' record.
Imports DevExpress.Utils
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports ComPublic.modEMRWardRecord
Imports cspModCommon
Imports cspModComSpread
Imports FarPoint.Win.Spread.CellType
Imports DevExpressLib.ComboBoxEditL.Extensions
Imports MySql.Data.MySqlClient

Partial Public Class frmNurseRecords
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Escapes a value through MySqlHelper.EscapeString before it is placed inside a quoted SQL
    ''' literal. Nothing becomes an empty string, so callers never pass a null into the query text.
    ''' </summary>
    Private Shared Function EscapeSqlValue(value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Clears StopLoading so a new load can run, and clears HistoryKeywordSearched so endless
    ''' scrolling is enabled again. With nextHistory False the sheet is emptied first; with
    ''' nextHistory True rows are appended to what is already shown.
    ''' </summary>
    Public Sub History1(Ymd As String, Optional nextHistory As Boolean = False,
                        Optional HisYmdClicked As Boolean = False, Optional OnlyImportant As Boolean = False)
        StopLoading = False
        HistoryKeywordSearched = False

        If nextHistory = False Then
            Me.sprNurseRecord1.Sheets(0).RowCount = 0
            ' The date list is rebuilt only on a fresh load that did not start from a date click,
            ' so clicking a date does not reset the list the user is using.
            If HisYmdClicked = False Then Call HistoryYmd1()
        End If

        Dim ns = nsQuery(Ymd, nextHistory, OnlyImportant)
        If ns.Any = False Then Exit Sub

        Call History1_SpreadDisplay(ns)

    End Sub
    ''' <summary>
    ''' Appends rows after the last row holding data, so it serves both fresh loads and paged loads.
    ''' Each record's content is split on line feeds (Chr(10)) and each line gets its own row. When
    ''' ListKeyword is given, a single read-only, multiline RichTextCellType is built once and
    ''' shared by every content cell.
    ''' </summary>
    Private Sub History1_SpreadDisplay(nss As IEnumerable(Of cspModels.Cs2002.Ns), Optional ListKeyword As List(Of String) = Nothing)

        Dim JDate As String = Format(Date.Now, "yyyyMMdd")
        Dim rtxtCell As RichTextCellType = Nothing
        If ListKeyword IsNot Nothing Then
            rtxtCell = New RichTextCellType
            rtxtCell.ReadOnly = True
            rtxtCell.Multiline = True
            rtxtCell.WordWrap = True
        End If
        Dim sp As SheetView = sprNurseRecord1.Sheets(0)

        ' This is -1 on an empty sheet, so the first record's first line lands in row 0.
        Dim spR As Integer = sp.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
        ' ipym1 and ipym hold the previous record's date and time, and EndAuto holds the previous
        ' record's ns.Auto. All three start empty or zero on every call, so the first record of a
        ' call always shows its date.
        Dim ipym1 As String = "", ipym As String = "", EndAuto As Integer = 0

        For Each ns In nss
            If StopLoading Then Exit Sub
            ns.Time = modDataSeek.stringOutNumeric(ns.Time)
            ns.Neyong1 = RTrim(ns.Neyong1)
            ns.Neyong2 = RTrim(ns.Neyong2)
            Dim Neyong As String = Get_Neyong1(ns.Neyong1, ns.Neyong2)
            Dim NeyongSp As String() = Split(Neyong, Chr(10))
            ' Stores the row index just before this record's first row.
            ns.Etc10 = spR

            For i = 0 To UBound(NeyongSp)
                Neyong = NeyongSp(i)

                spR += 1
                ' Rows are added in blocks of 100 rather than one at a time. The surplus is
                ' trimmed after the loop.
                If sp.RowCount <= spR Then sp.RowCount += 100

                ' This is true only on the first line of a new record, because EndAuto equals
                ' ns.Auto for every later line of the same record. It then draws a light gray
                ' divider under the previous record and writes the time even when it matches the
                ' previous one. For example, a time of "0930" is written as "09:30".
                If spR > 0 And EndAuto > 0 And EndAuto <> ns.Auto Then
                    modComSpread.BorderSet(Me.sprNurseRecord1.Sheets(0), spR - 1, 0, spR - 1, sp.ColumnCount - 1, New ComplexBorderSide(ComplexBorderSideStyle.Flat, Color.LightGray), False, False, False, True)
                    sp.Cells(spR, sp.Columns("시간").Index).Value = Strings.Left(ns.Time, 2) & ":" & Mid(ns.Time, 3, 2)
                End If

                If i = 0 Then
                    ' The date is written only when it differs from the previous record's date,
                    ' and a blue divider marks each date change. Because ipym1 starts empty, a
                    ' paged load also draws a blue divider above its first appended row.
                    If ipym1 <> ns.Ymd Then sp.Cells(spR, sp.Columns("일자").Index).Value = Format(Val(ns.Ymd), "0000-00-00")
                    If ipym1 <> ns.Ymd AndAlso spR > 0 Then
                        modComSpread.BorderSet(Me.sprNurseRecord1.Sheets(0), spR - 1, 0, spR - 1, sp.ColumnCount - 1, New ComplexBorderSide(ComplexBorderSideStyle.Flat, Color.Blue), False, False, False, True)
                    End If
                    If ipym <> ns.Time Then sp.Cells(spR, sp.Columns("시간").Index).Value = Strings.Left(ns.Time, 2) & ":" & Mid(ns.Time, 3, 2)
                    If Not BaseListData.병동.과거력최초작성일시표시안함 Then
                        sp.Cells(spR, sp.Columns("최초작성일시").Index).Value = modCommon.getDate(ns.Indate).ToString("yyyy-MM-dd HH:mm:ss")
                    End If
                End If

                ' Every line row gets its own mapped copy of the record, not only the first, so a
                ' record that spans several rows can be found from any of them.
                sp.Cells(spR, sp.Columns("일자").Index).Tag = AutoMapperConfig.MapSingle(Of cspModels.Cs2002.Ns, NursingRecord)(ns)
                sp.Cells(spR, sp.Columns("nsAuto").Index).Value = ns.Auto

                If ns.Ymd = JDate Then sp.Cells(spR, sp.Columns("일자").Index).BackColor = Color.FromArgb(200, 255, 200)

                sprNurseRecord1SpreadSet(spR, Neyong, ns.Nurse, ns.Username, ns.Etc4, ListKeyword, rtxtCell)
                Select Case ns.Shift
                    Case "M"
                        ' The OLE color values are fixed per shift code M, E and N. Any other code
                        ' falls to the last color.
                        sp.Cells(spR, sp.Columns("간호내용").Index, spR, sp.Columns("담당").Index).BackColor = ColorTranslator.FromOle(16709111)
                    Case "E"
                        sp.Cells(spR, sp.Columns("간호내용").Index, spR, sp.Columns("담당").Index).BackColor = ColorTranslator.FromOle(15332862)
                    Case "N"
                        sp.Cells(spR, sp.Columns("간호내용").Index, spR, sp.Columns("담당").Index).BackColor = ColorTranslator.FromOle(16315647)
                    Case Else
                        sp.Cells(spR, sp.Columns("간호내용").Index, spR, sp.Columns("담당").Index).BackColor = ColorTranslator.FromOle(15532023)
                End Select

                ' This compares yyyyMMdd strings, which sort the same as the dates they hold. It
                ' runs after sprNurseRecord1SpreadSet, so rows dated before Ibymd turn gray from
                ' column 0 through 시간, overriding the red of an important record and today's
                ' green.
                If ns.Ymd < CurrentRecord.Ibymd Then sp.Cells(spR, 0, spR, sp.Columns("시간").Index).BackColor = Color.FromArgb(220, 220, 220)
                EndAuto = ns.Auto

            Next

            ipym = ns.Time
            ipym1 = ns.Ymd
        Next

        ' Drops the unused rows left over from the blocks of 100, then draws the closing blue
        ' border under the last row.
        sp.RowCount = sp.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        If sp.RowCount > 0 Then
            BorderSet(Me.sprNurseRecord1.Sheets(0), sp.RowCount - 1, 0, sp.RowCount - 1, sp.ColumnCount - 1, New ComplexBorderSide(ComplexBorderSideStyle.Flat, Color.Blue), False, False, False, True)
        End If

        sp = Nothing
    End Sub
    ''' <summary>
    ''' Fills the date list for the current chart. A CTE groups the non-discontinued records by
    ''' ns_ymd, newest first. Each date is returned with a flag telling whether a gh row with
    ''' gh_saup '00' exists for that date.
    ''' </summary>
    Private Sub HistoryYmd1()
        Me.sprHisYmd1.Sheets(0).RowCount = 0

        Dim mWriter As String = Me.cmbWriter.GetValue
        Dim sSql As String = $"  WITH nsJ AS (select ns_ymd from {NursingTable} WHERE ns_chart = '{EscapeSqlValue(CurrentRecord.Chart)}'  
               AND ns_dc <> '1'  AND ns_ymd <> ''"


        ' Records with a non-empty ns_etc2 and an ns_etc3 of '0' are hidden only when Setup153 is
        ' "Y" and 전송간호기록 is off.
        If UCase(modCommon.WSREC.Setup153) = "Y" AndAlso modCommon.BaseListR.전송간호기록 = False Then
            sSql &= " AND NOT ( ns_etc2 <> '' AND ns_etc3 = '0' ) "
        End If

        ' Appends the viewing restriction that cls열람.MakeQuery builds for ns_ymd, the current user
        ' and the chart.
        sSql &= cls열람.MakeQuery("ns_ymd", CurrentUser, CurrentRecord.Chart, CurrentRecord.Weibgu)

        If mWriter <> "" Then
            sSql &= $" AND ns_username = '{EscapeSqlValue(mWriter)}'"
        End If

        sSql &= " GROUP BY ns_ymd  ORDER BY ns_ymd DESC )
    SELECT ns_ymd, EXISTS(SELECT 1 FROM gh WHERE gh_saup = '00' AND gh_ymd = ns_ymd) ghexists FROM nsJ ORDER BY ns_ymd DESC "


        Dim dt = modCommon.My_SELECT(modCommon.DbConnection, sSql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            With Me.sprHisYmd1.Sheets(0)
                .RowCount = dt.Rows.Count
                Dim RowNo As Integer = -1
                For Each dr As DataRow In dt.Rows
                    Dim un_chk As String = Trim(dr("ns_ymd") & "")
                    ' Only values that format into a valid date get a row. RowNo advances only for
                    ' those, so skipped values leave empty rows at the end, which are trimmed
                    ' afterwards.
                    If IsDate(Format(Val(un_chk), "0000-00-00")) = True Then

                        Dim dayX As Date = Format(Val(un_chk), "0000-00-00")

                        RowNo += 1
                        With .Cells(RowNo, .Columns("과거일자").Index)
                            .Value = Format(dayX, "yyyy-MM-dd") & "(" & Format(dayX, "ddd") & ")"
                            ' Keeps the raw yyyyMMdd string in the tag, because the display text
                            ' adds separators and a weekday.
                            .Tag = un_chk

                            Dim hghas As String = Trim$(dr("ghexists") & "")
                            ' A matching gh row colors the date red. Otherwise Weekday, with its
                            ' default of Sunday as day 1, colors Sundays red and Saturdays blue.
                            If hghas = "1" Then
                                .ForeColor = Color.Red
                            Else
                                Select Case Weekday(dayX)
                                    Case 1
                                        .ForeColor = Color.Red
                                    Case 7
                                        .ForeColor = Color.Blue
                                End Select
                            End If

                        End With
                    End If
                Next
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            End With
        End If
        dt = Nothing
    End Sub
    ''' <summary>
    ''' Writes one content line and its nurse, user and important flag into a row. With keywords,
    ''' the text is stored as RTF built by clsSelectionTextColor.GetRTF_FromText from the keyword
    ''' array. A flag of "1" colors the 시간 cell. The row height is then fitted to the content, so
    ''' wrapped lines show in full.
    ''' </summary>
    Private Sub sprNurseRecord1SpreadSet(Row As Integer, Neyong As String, Nurse As String,
                                         User As String, Important As String, ListKeyword As List(Of String),
                                         rtxtCell As RichTextCellType)
        Dim sp As SheetView = Me.sprNurseRecord1.Sheets(0)

        If ListKeyword IsNot Nothing Then
            sp.Cells(Row, sp.Columns("간호내용").Index).CellType = rtxtCell
            sp.Cells(Row, sp.Columns("간호내용").Index).Value = clsSelectionTextColor.GetRTF_FromText(Neyong, ListKeyword.ToArray)
        Else
            sp.Cells(Row, sp.Columns("간호내용").Index).Value = Neyong
        End If

        sp.Cells(Row, sp.Columns("담당").Index).Value = Nurse
        sp.Cells(Row, sp.Columns("User").Index).Value = User
        sp.Cells(Row, sp.Columns("중요").Index).Value = Important
        If Important = "1" Then sp.Cells(Row, sp.Columns("시간").Index).BackColor =
                Color.FromArgb(255, 128, 128)

        sp.Rows(Row).Height = sp.GetPreferredRowHeight(Row)

        sp = Nothing
    End Sub

    ''' <summary>
    ''' Endless scroll on the 과거내역 sheet. When the viewport bottom reaches the last row, the next
    ''' batch is loaded from the last row's date. This is disabled after a keyword search so the
    ''' search results are not mixed with further pages.
    ''' </summary>
    Private Sub sprNurseRecord_TopChange(sender As Object, e As TopChangeEventArgs) Handles sprNurseRecord.TopChange
        ' After a keyword search the results must not be extended with further pages.
        If HistoryKeywordSearched = True Then Exit Sub
        If sprNurseRecord.ActiveSheet.SheetName = "과거내역" Then

            ' GetViewportBottomRow(0) returns the last row visible in the first viewport. Paging
            ' starts only when this equals the last row of sheet 1.
            Dim IsBottom As Integer = sprNurseRecord.GetViewportBottomRow(0)

            With sprNurseRecord.Sheets(1)
                If .RowCount < 1 Then GoTo 바닥
                If IsBottom = sprNurseRecord.Sheets(1).RowCount - 1 Then
                    ' The last row's 작성일자 text with its dashes removed gives the yyyyMMdd value
                    ' from which the next page is loaded.
                    Dim ym As String = Replace(.Cells(.RowCount - 1, .Columns("작성일자").Index).Text, "-", "")
                    If Trim$(ym) = "" Then GoTo 바닥
                    If ImportantChk = True Then
                        Call History(ym, True, True)
                    Else
                        Call History(ym, True, False)
                    End If
                End If
            End With
        End If
바닥:
    End Sub
    Private Sub sprNurseRecord1_CellClick(sender As Object, e As CellClickEventArgs) Handles sprNurseRecord1.CellClick
        ' A header click (e.Row below 0) is ignored only when the sheet has rows.
        If Me.sprNurseRecord1.Sheets(0).RowCount > 0 And e.Row < 0 Then Exit Sub
        If Me.pnlDataSet1.Visible AndAlso e.Button = MouseButtons.Right Then
            SetActiveCell_RClick(Me.sprNurseRecord1, e)
            ' When a block is selected, the delete items and the important-record items are hidden
            ' from the menu. They show again for a single-cell selection.
            If IsBlockedSpread(Me.sprNurseRecord1) Then
                삭제1sep.Visible = False
                선택시간삭제1.Visible = False
                선택일삭제1.Visible = False
                중요기록체크1sep.Visible = False
                중요기록체크1.Visible = False
                중요기록체크취소1.Visible = False
            Else
                삭제1sep.Visible = True
                선택시간삭제1.Visible = True
                선택일삭제1.Visible = True
                중요기록체크1sep.Visible = True
                중요기록체크1.Visible = True
                중요기록체크취소1.Visible = True
            End If

            ShowCtms1()

        End If
    End Sub
    ''' <summary>
    ''' Returns the NursingRecords the user is pointing at, based on each row's 일자 tag. Rows without
    ''' a NursingRecord tag leave a new NursingRecord in nsR, which the Auto &gt; 0 check filters
    ''' out.
    ''' </summary>
    Private Function GetNsRList_Selected(Optional DaySelect As Boolean = False) As List(Of NursingRecord)
        Dim lst As New List(Of NursingRecord)

        Dim sp As SheetView = Me.sprNurseRecord1.Sheets(0)
        ' In day mode, every row whose date equals CurrentRecord.Ymd is collected. A record
        ' spanning several rows is added once per row.
        If DaySelect Then
            For i = 0 To sp.RowCount - 1
                Dim nsR As New NursingRecord
                If TypeOf sp.Cells(i, sp.Columns("일자").Index).Tag Is NursingRecord Then
                    nsR = sp.Cells(i, sp.Columns("일자").Index).Tag
                End If

                If nsR.Auto > 0 Then
                    If nsR.Ymd = CurrentRecord.Ymd Then lst.Add(nsR)
                End If

            Next
        Else
            If IsBlockedSpread(Me.sprNurseRecord1) Then
                Dim UpAuto = 0
                For i = 0 To sp.RowCount - 1
                    If sp.IsSelected(i, sp.ActiveColumnIndex) Then
                        Dim nsR As New NursingRecord
                        If TypeOf sp.Cells(i, sp.Columns("일자").Index).Tag Is NursingRecord Then
                            nsR = sp.Cells(i, sp.Columns("일자").Index).Tag
                        End If

                        If nsR.Auto > 0 Then
                            ' A record's rows are contiguous, so comparing with the previous Auto
                            ' adds each selected record once even when several of its lines are
                            ' selected.
                            If UpAuto <> nsR.Auto Then
                                lst.Add(nsR)
                                UpAuto = nsR.Auto
                            End If

                        End If
                    End If
                Next

            Else

                Dim nsR As New NursingRecord
                If TypeOf sp.Cells(sp.ActiveRowIndex, sp.Columns("일자").Index).Tag Is NursingRecord Then
                    nsR = sp.Cells(sp.ActiveRowIndex, sp.Columns("일자").Index).Tag
                End If
                ' A row without a saved record yields an empty list.
                If nsR.Auto <= 0 Then Return lst

                lst.Add(nsR)

            End If

        End If

        sp = Nothing
        Return lst

    End Function

    ''' <summary>
    ''' Resets the entry panel for a new record. Button labels and colors are restored, and the
    ''' date, the important flag and the past-date field are cleared.
    ''' </summary>
    Private Sub InfoClear1()

        Me.btnSave1.Text = "저장"
        Me.btnSave1.BackColor = Color.DodgerBlue
        Me.btnSave1Next.BackColor = Color.DodgerBlue
        Me.btnDelete1.Text = "일삭제"
        Me.btnDelete1.BackColor = Color.DodgerBlue
        Me.txtInfo1Ymd.Text = ""
        Me.txtInfo1Ymd.Tag = Nothing
        Me.txtInfo1Ymd.Border.BorderColor = Color.White
        Me.chkImportant1.Checked = False
        Me.sprNeyong1.Sheets(0).RowCount = 0
        ' Setting the row count to 0 first discards the old content, then 100 blank rows are
        ' provided for typing.
        Me.sprNeyong1.Sheets(0).RowCount = 100
        Me.mtxtPastYmd.Text = ""

        ' When chkFix is checked, the chosen time is kept across entries.
        If Me.chkFix.Checked = False Then Me.dtiTime1.Value = Date.Now

    End Sub


    ''' <summary>
    ''' Deletes from the 과거내역 sheet using its active row. With timeDelete, only that row's nsAuto
    ''' record is deleted; otherwise nsAuto is 0 and the whole day is deleted. mSearchLoad is False,
    ''' so the history is reloaded from CurrentRecord.Ymd here instead of through mSearch.
    ''' </summary>
    Private Sub HisDelete(timeDelete As Boolean)
        With sprNurseRecord.Sheets("과거내역")
            Dim Ymd As String = .Cells(.ActiveRowIndex, .Columns("작성일자").Index).Value
            Dim nsAuto As Integer = If(timeDelete, Val(.Cells(.ActiveRowIndex, .Columns("nsAuto").Index).Value), 0)
            Call nsDayDelete(Ymd, nsAuto, False)
            Call History(CurrentRecord.Ymd, False, False)
        End With
    End Sub

    Private Sub 선택시간삭제_Click(sender As Object, e As EventArgs) Handles 선택시간삭제.Click
        Call HisDelete(True)
    End Sub
    Private Sub 선택일삭제_Click(sender As Object, e As EventArgs) Handles 선택일삭제.Click
        Call HisDelete(False)
    End Sub
    ''' <summary>
    ''' Row -1 means the active row. A negative active row, meaning no selection, returns a new
    ''' NursingRecord.
    ''' </summary>
    Private Function Get_nsR_ByRow(Optional Row As Integer = -1) As NursingRecord
        Dim nsR As New NursingRecord
        Dim sp As SheetView = Me.sprNurseRecord1.Sheets(0)
        If Row = -1 Then Row = sp.ActiveRowIndex
        If Row < 0 Then Return nsR
        If TypeOf sp.Cells(Row, sp.Columns("일자").Index).Tag Is NursingRecord Then
            nsR = sp.Cells(Row, sp.Columns("일자").Index).Tag
        End If

        Return nsR

    End Function

    Private Sub 삭제1_Click(sender As Object, e As EventArgs) Handles 선택시간삭제1.Click
        Dim nsR As NursingRecord = Get_nsR_ByRow()

        ' Passes the row's Auto, so only that one record is deleted, followed by the default
        ' mSearch reload.
        Call nsDayDelete(nsR.Ymd, nsR.Auto)
    End Sub
    Private Sub 선택일삭제1_Click(sender As Object, e As EventArgs) Handles 선택일삭제1.Click
        Dim nsR As NursingRecord = Get_nsR_ByRow()

        Call nsDayDelete(nsR.Ymd)
    End Sub
    ''' <summary>
    ''' With nsAuto 0, returns every non-discontinued record of the chart on Ymd, applying the
    ''' Setup153 filter without the 전송간호기록 check. With nsAuto above 0, returns only that record,
    ''' whatever its date. The records are ordered by time, then by ns_auto.
    ''' </summary>
    Private Function Get_ListnsR(Ymd As String, Optional nsAuto As Integer = 0) As List(Of NursingRecord)
        Dim lst As New List(Of NursingRecord)
        Dim sSql As String = " SELECT * FROM " & NursingTable
        sSql &= " WHERE ns_chart = '" & EscapeSqlValue(CurrentRecord.Chart) & "' "
        sSql &= " AND ns_dc <> '1' "
        If nsAuto = 0 Then
            sSql &= " AND ns_ymd = '" & EscapeSqlValue(Ymd) & "' "

            If UCase(modCommon.WSREC.Setup153) = "Y" Then
                sSql &= " AND NOT ( ns_etc2 <> '' AND ns_etc3 = '0' ) "
            End If

        Else
            ' nsAuto is an Integer, so it is appended without quotes.
            sSql &= " AND ns_auto = " & nsAuto
        End If
        sSql &= " ORDER BY ns_time ASC, ns_auto"

        Dim dt As DataTable = modCommon.My_SELECT(modCommon.DbConnection, sSql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                Dim tu As New NursingRecord
                tu.Auto = dr!ns_auto
                tu.Ymd = Trim$(dr!ns_ymd & "")
                tu.Time = Trim$(dr!ns_time & "")
                tu.Nurse = Trim$(dr!ns_nurse & "")
                ' Content is only right-trimmed, so leading spaces used for indentation survive.
                tu.Neyong1 = RTrim$(dr!ns_neyong1 & "")
                tu.Neyong2 = RTrim$(dr!ns_neyong2 & "")
                tu.USERNAME = Trim$(dr!ns_username & "")
                lst.Add(tu)
            Next
        End If
        dt = Nothing

        Return lst

    End Function

    ''' <summary>
    ''' The checks run in this order: the delete permission flag, then a non-empty chart and date,
    ''' then authorship for whole-day deletes, then the EMR signature. Only after all of them are
    ''' the records fetched and confirmed.
    ''' </summary>
    Private Sub nsDayDelete(Ymd As String, Optional nsAuto As Integer = 0, Optional mSearchLoad As Boolean = True)
        If Trim$(CurrentUser.aDelete) <> "1" Then
            Msg($"{CurrentUser.Name}님은 `삭제`권한이 없습니다.!!

권한관리자에게 문의하세요.!!")
            Exit Sub
        End If

        If Trim(CurrentRecord.Chart) = "" Or Trim$(Ymd) = "" Then Exit Sub

        ' A whole-day delete by a user whose Part is not "9" is refused when nsUserSeek returns
        ' True, a case the message reports as records entered by another user.
        If nsAuto = 0 AndAlso Trim(CurrentUser.Part) <> "9" And nsUserSeek(CurrentRecord.Chart, Ymd, CurrentUser.ID) Then
            Msg("다른사용자가 입력한 간호기록이 존재합니다.!! 삭제할 수 없습니다.!!")
            Exit Sub
        End If

        If Not EMRSignCheck("삭제", Ymd, CurrentUser, EMRSIGN, EMRSignAuto, EMRSignFile) Then Exit Sub

        Dim lst As List(Of NursingRecord) = Get_ListnsR(Ymd, nsAuto)
        Dim autoList As New List(Of String)
        If lst.Count = 0 Then
            Msg("삭제할 데이터가 없습니다.")
            Exit Sub
        End If
        Dim sMsg As String = ""
        If nsAuto > 0 Then

            ' For a single record, NurseCheck is applied to the author stored on it before the
            ' confirmation prompt.
            Dim nsR As NursingRecord = lst(0)
            If NurseCheck(nsR.USERNAME) = False Then
                MsgBox("다른 사용자가 입력한 간호기록은 삭제할 수 없습니다.!!")
                Exit Sub
            End If

            If Msg($"{CurrentRecord.Suname}님의 `{Format(Val(nsR.Ymd), "0000년 00월 00일")} {Strings.Left(nsR.Time, 2)}시 {Mid(nsR.Time, 3, 2)}분` 간호기록지를 삭제하시겠습니까?", vbYesNo) = DialogResult.No Then Exit Sub

        Else
            If Msg($"{CurrentRecord.Suname}님의 `{Format(Val(Ymd), "0000년 00월 00일")}` 간호기록지를 모두 삭제하시겠습니까?", vbYesNo) = DialogResult.No Then Exit Sub
        End If

        ' For each record, Ns_DC_Update and a "D" log entry are applied, and the Auto value is
        ' collected. The collected values are sent in one CertRequest after the loop.
        For i = 0 To lst.Count - 1
            Dim nsR As NursingRecord = lst(i)
            Call Ns_DC_Update(nsR.Auto)
            nsLogsInsertFromAuto(nsR.Auto, "D", "ns")
            autoList.Add(nsR.Auto)
        Next

        CertRequest(cspModCommon.SaveLogKind.삭제, Ymd, autoList)

        If mSearchLoad Then Call mSearch()

    End Sub

    ''' <summary>
    ''' Builds the certification key from the chart, the date and the CurrentRecord name, sex, age
    ''' and bsCode. The deleted Auto list is attached only for the 삭제 kind and is Nothing for every
    ''' other kind.
    ''' </summary>
    Private Function CertRequest(saveKind As SaveLogKind, ymd As String, Optional delAutoList As List(Of String) = Nothing) As Boolean
        Return clsCert.RequestE(CurrentUser, saveKind, RequestKind.간호기록지, _
                                      New Cert.RequestKey(CurrentRecord.Chart, ymd) With {
                                      .suname = CurrentRecord.Suname, .sex = CurrentRecord.Sex, .age = CurrentRecord.Nai, .bsCode = CurrentRecord.bsCode,
                                      .autoList = If(saveKind = SaveLogKind.삭제, delAutoList, Nothing)})
    End Function
End Class
