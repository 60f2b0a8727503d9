' Loads one patient chart's nursing records into a two-sheet spread and keeps the surrounding
' panels in step with the selected tab. mSearch first resets everything through mCancel, then
' fills the "당일내역" sheet with CurrentRecord.Ymd's rows or hands off to History1. History and
' nsQuery append older records to "과거내역" in pages of up to 20 distinct dates. FormLoadChk stays
' False while mCancel resets, so the tab change it triggers does not reload data. StopLoading lets
' a reset halt a history fill that is still in progress. Scrolling sprNurseRecord1 to its bottom
' asks History1 for the next page.
Imports cspModCommon
Imports cspModCommon.clsSelectionTextColor
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports cspModels.Cs2002
Imports DevExpressLib
Imports DevExpressLib.ComboBoxEditL.Extensions
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient
Imports ComPublic.modEMRWardRecord

Partial Public Class frmNurseRecords
    Inherits UserControl


    ''' <summary>
    ''' Clears the view through mCancel and then refills it for CurrentRecord. OptionIndex 0 fills
    ''' the current-day sheet, 1 delegates to History1, and any other value leaves the view cleared.
    ''' </summary>
    Public Sub mSearch()

        mCancel()

        Select Case OptionIndex
            Case 0
                ' Setting the count to zero first drops the earlier cells and styling, then 500
                ' blank rows are recreated for filling.
                sprNurseRecord.Sheets(0).RowCount = 0
                sprNurseRecord.Sheets(0).RowCount = 500

                '간호기록
                Dim DR As DataTable
                ' Selects one chart's rows for CurrentRecord.Ymd, excluding ns_dc '1'. Appending
                ' "" turns a Nothing field into an empty string before EscapeString, and each
                ' value sits inside single quotes.
                Dim SQL As String = "SELECT ns_time, ns_neyong1, ns_neyong2, ns_ymd, ns_nurse, ns_username, ns_etc4, ns_shift, ns_ntpsauto, ns_auto" _
                & " FROM " & NursingTable
                SQL = SQL & " WHERE  ns_chart = '" & MySqlHelper.EscapeString(CurrentRecord.Chart & "") & "'"
                SQL = SQL & " AND  ns_ymd =  '" & MySqlHelper.EscapeString(CurrentRecord.Ymd & "") & "'"
                SQL += " AND ns_dc <> '1' "
                ' With Setup153 set to "Y", rows whose ns_etc2 is non-empty while ns_etc3 is '0'
                ' are left out.
                If UCase(WSREC.Setup153) = "Y" Then SQL += " AND NOT ( ns_etc2 <> '' AND ns_etc3 = '0' ) "
                ' GanhoDESC sets the time direction, and ns_auto always breaks ties in ascending
                ' order.
                SQL = SQL & "ORDER BY ns_time " & If(WSREC.GanhoDESC, "DESC", "ASC") & ", ns_auto"

                DR = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                If DR.Rows.Count = 0 Then
                    DR = Nothing
                Else
                    ' nRow is incremented before each write. Ascending order goes from -1 to 0, so
                    ' the first record lands in row 0. Descending order starts at 0, so the first
                    ' record lands in row 1 and row 0 stays blank.
                    Dim nRow As Integer = If(WSREC.GanhoDESC, 0, -1)
                    With sprNurseRecord.Sheets(0)
                        For Each row As DataRow In DR.Rows
                            Dim time As String = stringOutNumeric(Trim(row("ns_time") & ""))
                            nRow += 1
                            ' A time that is not numeric leaves the visible 시간 cell empty. The
                            ' "00:00" pattern pads to four digits and inserts a colon, so 930
                            ' shows as 09:30.
                            If IsNumeric(time) Then
                                .Cells(nRow, .Columns("시간").Index).Text = Format(myVal(time), "00:00")
                                ' An ns_etc4 value of "1" tints the time cell, and the same flag
                                ' is also stored in the 중요 column.
                                If Trim(row("ns_etc4") & "") = "1" Then
                                    .Cells(nRow, .Columns("시간").Index).BackColor = ColorTranslator.FromOle(8421631)
                                End If
                            End If

                            .Cells(nRow, .Columns("간호문제").Index).Value = RTrim(row("ns_neyong1") & "")
                            .Cells(nRow, .Columns("간호활동").Index).Value = RTrim(row("ns_neyong2") & "")
                            .Cells(nRow, .Columns("담당").Index).Value = Trim(row("ns_nurse") & "")
                            .Cells(nRow, .Columns("User").Index).Value = Trim(row("ns_username") & "")
                            .Cells(nRow, .Columns("중요").Index).Value = Trim(row("ns_etc4") & "")
                            .Cells(nRow, .Columns("nsAuto").Index).Value = row("ns_auto")
                            .Cells(nRow, .Columns("ntpsAuto").Index).Value = row("ns_ntpsauto")

                            ' The _tmp columns hold a second copy of the loaded values. 시간_tmp is
                            ' written even when the time was not numeric, unlike the visible 시간
                            ' cell.
                            .Cells(nRow, .Columns("간호문제_tmp").Index).Value = RTrim(row("ns_neyong1") & "")
                            .Cells(nRow, .Columns("간호활동_tmp").Index).Value = RTrim(row("ns_neyong2") & "")
                            .Cells(nRow, .Columns("시간_tmp").Index).Value = Format(myVal(time), "00:00")
                            .Cells(nRow, .Columns("담당_tmp").Index).Value = Trim(row("ns_nurse") & "")
                            .Cells(nRow, .Columns("중요_tmp").Index).Value = Trim(row("ns_etc4") & "")


                            ' The shift code colours columns 1 onward, leaving column 0 untouched.
                            ' M, E and N each get their own colour, and anything else, including
                            ' empty, gets a fourth.
                            Dim Shift As String = Trim(row("ns_shift") & "")
                            Select Case Shift
                                Case "M"
                                    .Cells(nRow, 1, nRow, .ColumnCount - 1).BackColor = ColorTranslator.FromOle(16709111)
                                Case "E"
                                    .Cells(nRow, 1, nRow, .ColumnCount - 1).BackColor = ColorTranslator.FromOle(15332862)
                                Case "N"
                                    .Cells(nRow, 1, nRow, .ColumnCount - 1).BackColor = ColorTranslator.FromOle(16315647)
                                Case Else
                                    .Cells(nRow, 1, nRow, .ColumnCount - 1).BackColor = ColorTranslator.FromOle(15532023)
                            End Select


                            '최고/자신외 색상 변경
                            If Trim(CurrentUser.Part) <> "9" And _
                                Trim(Trim(row("ns_username") & "")) <> "" And _
                            UCase(CurrentUser.ID) <> UCase(Trim(row("ns_username") & "")) Then

                                ' Rows written by another user become read-only for anyone whose
                                ' Part is not "9", while rows with an empty username stay
                                ' editable. The whole row is greyed, column 0 is locked, and the
                                ' remaining columns get a fresh read-only wrapping text cell type.
                                Dim tc As New TextCellType
                                tc.ReadOnly = True
                                tc.Multiline = True
                                tc.WordWrap = True
                                tc.MaxLength = 99999

                                With sprNurseRecord.Sheets(0)
                                    .Cells(nRow, 0, nRow, .ColumnCount - 1).ForeColor = Color.DimGray
                                    .Cells(nRow, 0).Locked = True
                                    .Cells(nRow, 1, nRow, .ColumnCount - 1).CellType = tc
                                End With
                            End If

                            ' Sizes the row to its content, capped at 70% of the control height.
                            SetPreferHeight(nRow)
                        Next
                    End With

                    DR = Nothing
                End If
                ' Runs even when the query returned nothing, so the active cell still moves to the
                ' first empty row.
                LastFocus()
            Case 1
                History1(CurrentRecord.Ymd, False, False, False)
        End Select
    End Sub

    ''' <summary>
    ''' Sets the row height to the smaller of the preferred height and 70% of the control height.
    ''' For a 400-pixel control the cap is 280, so a preferred 350 becomes 280 and a preferred 40
    ''' stays 40. Without an index it targets the active sheet, so callers rely on the sheet being
    ''' filled also being active.
    ''' </summary>
    Private Sub SetPreferHeight(Row As Integer, Optional sSheetIndex As Integer = -1)
        If sSheetIndex = -1 Then sSheetIndex = sprNurseRecord.ActiveSheetIndex

        With sprNurseRecord.Sheets(sSheetIndex)
            Dim nMaxHeight As Integer = CInt(sprNurseRecord.Height * 0.7)
            Dim nPrefer As Integer = CInt(.GetPreferredRowHeight(Row, True))

            .Rows(Row).Height = If(nMaxHeight < nPrefer, nMaxHeight, nPrefer)
        End With
    End Sub

    ''' <summary>
    ''' Walks upward from the last data row, summing heights until they reach 70% of the control
    ''' height, then scrolls so those rows fit. With 100-pixel rows, a 280 cap and the last row at
    ''' 9, the totals are 100, 200 and 300, nMove ends at 1, and the top row becomes 8. If the total
    ''' never reaches the cap, no scrolling happens. The active cell goes one row below the data,
    ''' which is row 0 on an empty sheet.
    ''' </summary>
    Private Sub LastFocus()

        Dim nMaxHeight As Integer = CInt(sprNurseRecord.Height * 0.7)
        Dim nPreferTotal As Integer = 0
        Dim nMove As Integer = 0
        With sprNurseRecord.Sheets("당일내역")
            Dim lastrow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            For i As Integer = lastrow To 0 Step -1
                nPreferTotal = nPreferTotal + .Rows(i).Height
                If nPreferTotal >= nMaxHeight Then
                    If nMove > 0 Then
                        nMove -= 1
                    End If
                    sprNurseRecord.SetViewportTopRow(0, lastrow - nMove)
                    Exit For
                Else
                    nMove += 1
                End If
            Next
            .SetActiveCell(.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1, 0)
        End With

    End Sub

    ''' <summary>
    ''' Resets flags and both spreads; StructureClear also replaces CurrentRecord. FormLoadChk stays
    ''' False until the end, so the tab change caused by SelectedTabIndex = 0 is ignored by the
    ''' handler.
    ''' </summary>
    Public Sub mCancel(Optional StructureClear As Boolean = False)
        EditExists = False
        FormLoadChk = False
        If StructureClear Then
            CurrentRecord = New GanhoRecord()
        End If

        '간호기록
        sprNurseRecord.Sheets(0).RowCount = 0
        sprNurseRecord.Sheets(0).RowCount = 500

        '과거내역
        sprNurseRecord.Sheets(1).RowCount = 0
        ' TabSelect runs for the tab selected before the reset, and then both the tab and the
        ' active sheet are forced back to the current-day view.
        TabSelect()
        Me.tabSubMenu.SelectedTabIndex = 0
        sprNurseRecord.ActiveSheet = sprNurseRecord.Sheets("당일내역")

        Call InfoClear1()
        sprNurseRecord1.Sheets(0).RowCount = 0

        ' History_SpreadDisplay checks StopLoading on every row, so setting it here ends any fill
        ' still running.
        StopLoading = True
        FormLoadChk = True
    End Sub

    Public Sub HistoryClear()
        HistoryClear(False)
    End Sub

    ''' <summary>
    ''' Clears the record, the user and both history views. The kardex layout is applied only on the
    ''' first call that passes True. Later calls with False never undo it, because Me.kardexLoad is
    ''' not reset here.
    ''' </summary>
    Public Sub HistoryClear(ByVal kardexLoad As Boolean)
        CurrentRecord = New GanhoRecord()
        CurrentUser = New cspVarSetup.clsVarSetup.userRecord()
        OnlyHistorySetting()
        sprNurseRecord.Sheets("과거내역").RowCount = 0
        sprNurseRecord1.Sheets(0).RowCount = 0

        If Not Me.kardexLoad AndAlso kardexLoad Then
            Me.kardexLoad = kardexLoad

            pnlPastYmd.Visible = False
            Splitter2.Visible = False

            With sprNurseRecord.Sheets("과거내역")
                .RowHeader.Visible = False
                .Columns("일자").Width = 70
                .Columns("간호문제").Width = 215
                .Columns("간호활동").Width = 215
            End With
        End If

    End Sub

    ''' <summary>
    ''' Returns the records from the 20 most recent dates on or before Ymd, or strictly before it
    ''' when NextHistory is set for paging. The {2}/{3} argument carries the comparison and the
    ''' opening quote, while the template supplies the closing quote. The access fragment from
    ''' cls열람.MakeQuery uses "1" for table "ns" and "2" for any other table.
    ''' </summary>
    Private Function nsQuery(Ymd As String, NextHistory As Boolean, Optional OnlyImportant As Boolean = False) As IEnumerable(Of Ns)
        Dim strSQL As String
        Dim ComboBoxEditWriter As String = cmbWriter.GetValue()

        ' In this branch every filter applies before dates are grouped, so the 20 dates are all
        ' dates that have an important entry. The writer combo is not applied here.
        If OnlyImportant = True Then
            strSQL = String.Format(" WITH ns_filtered AS (
  SELECT *
  FROM {0}
  WHERE ns_chart = '{1}'
    AND ns_ymd {2}'
  {3}
    AND ns_etc4 = '1'
    AND ns_dc <> '1'",
                             NursingTable,
                             MySqlHelper.EscapeString(CurrentRecord.Chart & ""),
                             If(NextHistory, " < '", " <= '") & MySqlHelper.EscapeString(Ymd & ""),
                             If(NursingTable = "ns",
                                cls열람.MakeQuery("ns_ymd", CurrentUser, CurrentRecord.Chart, "1"),
                                cls열람.MakeQuery("ns_ymd", CurrentUser, CurrentRecord.Chart, "2")))

            ' Appended inside ns_filtered, before the parenthesis that closes it. BaseListR.전송간호기록
            ' turns this filter off.
            If UCase(WSREC.Setup153) = "Y" AndAlso Not BaseListR.전송간호기록 Then strSQL += " AND NOT ( ns_etc2 <> '' AND ns_etc3 = '0' ) "

            ' Closes the first CTE and sorts newest first by date, then time, then ns_auto.
            strSQL += "),
recent_ymds AS (
  SELECT ns_ymd
  FROM ns_filtered
  GROUP BY ns_ymd
  ORDER BY ns_ymd DESC
  LIMIT 20
)
SELECT 
  f.ns_saup, f.ns_time, f.ns_neyong1, f.ns_neyong2,
  f.ns_ymd, f.ns_nurse, f.ns_username, f.ns_etc4,
  f.ns_indate, f.ns_shift, f.ns_ntpsauto, f.ns_auto
FROM ns_filtered f
JOIN recent_ymds r ON f.ns_ymd = r.ns_ymd
ORDER BY f.ns_ymd DESC, f.ns_time DESC, f.ns_auto DESC;"
        Else
            ' nsB picks its 20 dates using only chart, date and access filters. The ns_dc, writer
            ' and Setup153 filters apply after the join, so a page can contain fewer than 20
            ' dates.
            strSQL = String.Format("  
with nsA as (
  SELECT 
    ns_chart, ns_dc, ns_etc2, ns_etc3, ns_saup, ns_time, ns_neyong1, ns_neyong2,
    ns_ymd, ns_nurse, ns_username, ns_etc4, ns_indate, 
    ns_shift, ns_ntpsauto, ns_auto FROM 
{0}), 
nsB as (
  SELECT DISTINCT ns_ymd FROM {1} 
  WHERE ns_chart = '{2}' AND ns_ymd {3}'
  {4}
  ORDER BY ns_ymd DESC LIMIT 20 
)
SELECT 
  nsA.ns_saup, nsA.ns_time, nsA.ns_neyong1, nsA.ns_neyong2, nsA.ns_ymd, nsA.ns_nurse, nsA.ns_username, 
  nsA.ns_etc4, nsA.ns_indate, nsA.ns_shift, nsA.ns_ntpsauto, nsA.ns_auto 
FROM nsA 
  INNER JOIN nsB 
  ON nsA.ns_ymd = nsB.ns_ymd 
WHERE nsA.ns_chart = '{5}'
AND nsA.ns_dc <> '1'",
                             NursingTable,
                             NursingTable,
                             MySqlHelper.EscapeString(CurrentRecord.Chart & ""),
                             If(NextHistory, " < '", " <= '") & MySqlHelper.EscapeString(Ymd & ""),
                             If(NursingTable = "ns",
                                cls열람.MakeQuery("ns_ymd", CurrentUser, CurrentRecord.Chart, "1"),
                                cls열람.MakeQuery("ns_ymd", CurrentUser, CurrentRecord.Chart, "2")),
                             MySqlHelper.EscapeString(CurrentRecord.Chart & ""))
            ' An empty writer selection means all writers.
            If ComboBoxEditWriter <> "" Then
                strSQL += String.Format(" AND nsA.ns_username = '{0}'", MySqlHelper.EscapeString(ComboBoxEditWriter))
            End If
            If UCase(WSREC.Setup153) = "Y" AndAlso Not BaseListR.전송간호기록 Then
                strSQL += " AND NOT ( nsA.ns_etc2 <> '' AND nsA.ns_etc3 = '0' ) "
            End If
            strSQL += "  ORDER BY nsA.ns_ymd DESC, nsA.ns_time DESC, nsA.ns_auto desc "
        End If
        Return DpQuery(Of Ns)(DbConnection, strSQL, Nothing, "cs2002")
    End Function

    Public Sub History(Ymd As String, Optional nextHistory As Boolean = False, Optional OnlyImportant As Boolean = False)
        ' Without a chart nothing is loaded, and the existing rows stay as they are.
        If CurrentRecord.Chart = "" Then Exit Sub

        StopLoading = False
        HistoryKeywordSearched = False

        ' A fresh search (nextHistory False) clears both history views and refreshes the date list
        ' through HistoryYmd1. If HisYmdClicked is set, that refresh is skipped once and the flag
        ' is cleared. Paging instead appends without clearing.
        If nextHistory = False Then
            sprNurseRecord1.Sheets(0).RowCount = 0
            If HisYmdClicked = False Then
                HistoryYmd1()
            End If
            HisYmdClicked = False
        End If
        If nextHistory = False Then
            sprNurseRecord.Sheets(1).RowCount = 0
        End If

        Dim nss = nsQuery(Ymd, nextHistory, OnlyImportant)
        If nss.Any Then History_SpreadDisplay(nss)
    End Sub


    ''' <summary>
    ''' Appends rows after the last data row of sheet 1, growing RowCount by the result count up
    ''' front and by 100 more if that falls short. The date is written only on the first row of each
    ''' date group. Because OldYmd starts empty, an appended page always labels its first row.
    ''' </summary>
    Private Sub History_SpreadDisplay(nss As IEnumerable(Of Ns), Optional ListKeyword As List(Of String) = Nothing)

        Dim OldYmd As String = ""
        Dim tc As RichTextCellType = Nothing
        ' When keywords are given, one rich-text cell type is shared by every row. The plain text
        ' is kept in each cell's Tag, because the cell value holds RTF.
        If ListKeyword IsNot Nothing Then
            tc = New RichTextCellType With {.ReadOnly = True, .Multiline = True, .WordWrap = True}
        End If
        With sprNurseRecord.Sheets(1)
            Dim nRow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            .RowCount = .RowCount + nss.Count
            For Each row In nss
                If StopLoading Then Exit Sub
                Dim ymd As String = row.Ymd
                Dim Indate As String = row.Indate
                nRow = nRow + 1
                If .RowCount <= nRow Then
                    .RowCount += 100
                End If
                If Trim(OldYmd) <> Trim(ymd) Then
                    ' An eight-digit yyyyMMdd value gets dashes after the year and the month.
                    .Cells(nRow, .Columns("일자").Index).Value = Format(myVal(ymd), "0000-00-00")
                    If nRow > 0 Then
                        ' When the date changes, the previous row, which ends the prior date
                        ' group, gets a blue border to separate the groups.
                        BorderSet(sprNurseRecord.Sheets(1), nRow - 1, 0, nRow - 1, .ColumnCount - 1, New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), Color.Blue), False, False, False, True)
                    End If
                    OldYmd = ymd
                End If

                .Cells(nRow, .Columns("시간").Index).Text = Format(myVal(row.Time), "00:00")
                If row.Etc4 = "1" Then
                    .Cells(nRow, .Columns("시간").Index).BackColor = Color.FromArgb(255, 128, 128)
                End If

                If ListKeyword IsNot Nothing Then
                    .Cells(nRow, .Columns("간호문제").Index).CellType = tc
                    .Cells(nRow, .Columns("간호활동").Index).CellType = tc
                    .Cells(nRow, .Columns("간호문제").Index).Value = GetRTF_FromText(RTrim(row.Neyong1), ListKeyword.ToArray, Nothing)
                    .Cells(nRow, .Columns("간호활동").Index).Value = GetRTF_FromText(RTrim(row.Neyong2), ListKeyword.ToArray, Nothing)
                    CellX(sprNurseRecord.Sheets(1), nRow, "간호문제").Tag = RTrim(row.Neyong1)
                    CellX(sprNurseRecord.Sheets(1), nRow, "간호활동").Tag = RTrim(row.Neyong2)
                Else
                    .Cells(nRow, .Columns("간호문제").Index).Value = RTrim(row.Neyong1)
                    .Cells(nRow, .Columns("간호활동").Index).Value = RTrim(row.Neyong2)
                End If
                .Cells(nRow, .Columns("담당").Index).Value = row.Nurse
                .Cells(nRow, .Columns("User").Index).Value = row.Username
                .Cells(nRow, .Columns("중요").Index).Value = row.Etc4
                .Cells(nRow, .Columns("nsAuto").Index).Value = row.Auto
                .Cells(nRow, .Columns("작성일자").Index).Value = ymd

                ' The first-written timestamp column is filled unless the ward option
                ' 과거력최초작성일시표시안함 is set.
                If BaseListData.병동.과거력최초작성일시표시안함 = False Then
                    .Cells(nRow, .Columns("최초작성일시").Index).Value = getDate(Indate, Nothing).ToString("yyyy-MM-dd HH:mm:ss")
                End If

                '재원일 전 배경색 처리
                If ymd < CurrentRecord.Ibymd Then
                    ' Uses a string comparison, so the ordering holds only while both values are
                    ' equal-length digit strings. The grey covers column 0 through the 시간 column.
                    .Cells(nRow, 0, nRow, .Columns("시간").Index).BackColor = Color.FromArgb(220, 220, 220)
                End If

                SetPreferHeight(nRow)
            Next

        End With

        ' Trims the trailing blank rows left by the up-front growth.
        sprNurseRecord.Sheets(1).RowCount = sprNurseRecord.Sheets(1).GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

    End Sub

    ''' <summary>
    ''' For 당일내역 the top panel is shown unless isOnlyHistory is set, and 과거력 hides it. Any other tag
    ''' leaves the panel as it is.
    ''' </summary>
    Private Sub VisibleControls()
        Dim strPageKey As String = Me.tabSubMenu.SelectedTab.Tag.ToString()

        Select Case strPageKey
            Case "당일내역" ' 전체내역
                If Not isOnlyHistory Then
                    pnlTop.Visible = True
                End If
            Case "과거력" '과거력
                pnlTop.Visible = False
        End Select
    End Sub

    Private Sub tabSubMenu_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles tabSubMenu.SelectedTabChanged
        ' Ignored while mCancel is resetting (FormLoadChk False) and when no chart is loaded.
        If Not FormLoadChk Then Exit Sub
        If CurrentRecord.Chart = "" Then Exit Sub

        TabSelect()

        VisibleControls()

        Select Case Me.tabSubMenu.SelectedTab.Tag.ToString()
            Case "과거력" '과거력
                ' The main form's important checkbox is shown only on the 과거력 tab of the "병동등록"
                ' program. Leaving that tab hides and unchecks the checkbox.
                If Public_Main IsNot Nothing AndAlso Public_Main.PGNAME = "병동등록" Then
                    Public_Main.chkNRImportant.BringToFront()
                    Public_Main.chkNRImportant.visible = True
                End If
                ' Every switch to 과거력 reloads from scratch, since nextHistory defaults to False.
                History(CurrentRecord.Ymd)
            Case Else
                If Public_Main IsNot Nothing AndAlso Public_Main.PGNAME = "병동등록" Then
                    Public_Main.chkNRImportant.visible = False
                    Public_Main.chkNRImportant.checked = False
                End If
        End Select
    End Sub

    ''' <summary>
    ''' On 당일내역, pnlPastYmd is hidden only when OptionIndex is 0. On 과거력 it is shown unless kardex
    ''' mode is on, since HistoryClear hides it in that mode.
    ''' </summary>
    Private Sub TabSelect()
        Select Case Me.tabSubMenu.SelectedTab.Tag.ToString()
            Case "당일내역" ' 전체내역
                sprNurseRecord.ActiveSheet = sprNurseRecord.Sheets("당일내역")
                If OptionIndex = 0 Then
                    pnlPastYmd.Visible = False
                End If
            Case "과거력" '과거력
                sprNurseRecord.ActiveSheet = sprNurseRecord.Sheets("과거내역")
                If kardexLoad = True Then Exit Sub
                pnlPastYmd.Visible = True
        End Select

    End Sub


    ''' <summary>
    ''' Loads more history as the user scrolls. Only when the viewport's bottom row is the sheet's
    ''' last row does it read the NursingRecord stored in that row's 일자 Tag. It then asks History1
    ''' for the page before that date.
    ''' </summary>
    Private Sub sprNurseRecord1_TopChange(sender As Object, e As TopChangeEventArgs) Handles sprNurseRecord1.TopChange
        If HistoryKeywordSearched Then Exit Sub
        Dim BottomRow As Integer = sprNurseRecord1.GetViewportBottomRow(0)
        With sprNurseRecord1.Sheets(0)
            If .RowCount < 1 Then Exit Sub
            Dim RowCount As Integer = .RowCount
            ' Paging is triggered only when GetViewportBottomRow is the last row.
            If BottomRow <> RowCount - 1 Then Exit Sub

            Dim mNursingRecord As New NursingRecord
            If TypeOf (sprNurseRecord1.Sheets(0).Cells(RowCount - 1, .Columns("일자").Index).Tag) Is NursingRecord Then
                mNursingRecord = CType(sprNurseRecord1.Sheets(0).Cells(RowCount - 1, .Columns("일자").Index).Tag, NursingRecord)
            End If

            ' A missing Tag leaves a new NursingRecord, and an empty Ymd on it stops paging here.
            If Trim(mNursingRecord.Ymd) = "" Then Exit Sub

            ' ImportantChk passes True as History1's last argument, so paging continues under the
            ' same important-only setting.
            If ImportantChk Then
                History1(mNursingRecord.Ymd, True, False, True)
            Else
                History1(mNursingRecord.Ymd, True, False, False)
            End If

        End With
    End Sub

End Class
