Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports AutoIt

''' <summary>
''' Form for recording one patient's insulin injections per day. The upper grid sprInsulin edits the
''' selected date, and the lower grid sprInsulinHistory lists earlier dates. Saving also writes
''' glucose values into the vs and nstpr tables. FirstSetting must run before ListLoad, because
''' every query reads the patient context it stores.
''' </summary>
Public Class frmInsulinData
    ''' <summary>
    ''' Logged-in user record from FirstSetting. Its ID and Name fill the in, up and DC user columns
    ''' on every write, and aDelete gates InsulinDelete.
    ''' </summary>
    Private mUsrR As cspVarSetup.clsVarSetup.userRecord
    ''' <summary>
    ''' False while DateInput is set from code, so dtiYmd_ValueChanged does not reload both grids in
    ''' the middle of FirstSetting or ListLoad_Now.
    ''' </summary>
    Private FormLoadChk As Boolean = False
    ''' <summary>
    ''' Patient context, set only by FirstSetting and read by every query. An empty Chart makes save
    ''' and delete stop with a message, and an empty Saup makes ListLoad_Now show nothing.
    ''' </summary>
    Private ijR As injukRecord
    ''' <summary>
    ''' When True, the edit grid and its top panel are hidden, ListLoad_Now returns at once and
    ''' double clicks on the history grid do nothing, so the form only browses.
    ''' </summary>
    Private OnlyHistory As Boolean

    ''' <summary>
    ''' Patient values passed into FirstSetting. String fields are kept raw and escaped with SqlText
    ''' at each query that uses them.
    ''' </summary>
    Private Structure injukRecord
        Dim Saup As String
        Dim Chart As String
        Dim Suname As String
        Dim Ymd As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim IbYmd As String
        Dim BsCode As String
        ''' <summary>
        ''' Age as a number string, worked out in FirstSetting from the Birthday argument.
        ''' </summary>
        Dim Nai As String
        Dim Sex As String
        Dim EMRSIGN As Integer
        Dim EMRSignFile As String
        Dim EMRSignAuto As String
    End Structure

    ''' <summary>
    ''' One row of the insulin table as read by insulinStructureRead. It is also stored in the Tag
    ''' of column 0 of grid rows, so later events can get the record back from a row.
    ''' </summary>
    Private Structure insulinRecord
        ''' <summary>
        ''' is_auto key. 0 marks a row not yet in the insulin table, such as an order line from
        ''' ListLoad_Now; any positive value makes InsulinSave update instead of insert.
        ''' </summary>
        Dim Auto As Integer
        Dim Ymd As String
        ''' <summary>
        ''' Time as four digits HHmm, shown as HH:mm by taking the first two and the next two
        ''' characters, e.g. 0930 becomes 09:30.
        ''' </summary>
        Dim Time As String
        Dim Chart As String
        Dim Ibymd As String
        Dim Blood As String
        Dim Urine As String
        Dim ysCode As String
        Dim Myung As String
        Dim Volume As Double
        Dim Part As String
        Dim Nurse As String
        Dim DC As String
        Dim Inuser As String
        Dim InDate As String
        Dim InSign As String
        Dim upuser As String
        Dim upDate As String
        Dim upSign As String
        Dim DCuser As String
        Dim DCDate As String
        Dim DCSign As String
        Dim Memo As String
        ''' <summary>
        ''' True only for the per-date heading row built in ListLoad_History;
        ''' sprInsulinHistory_CellDoubleClick uses it to choose between repeating a whole date and a
        ''' single line.
        ''' </summary>
        Dim Header As Boolean
        ''' <summary>
        ''' Set in InsulinSave for rows hidden with the Delete key; such rows are marked DC instead
        ''' of updated.
        ''' </summary>
        Dim DcData As Boolean
    End Structure

    ''' <summary>
    ''' OnlyHistoryShow must be given here, because it decides which panels are hidden before any
    ''' data load.
    ''' </summary>
    Public Sub New(Optional OnlyHistoryShow As Boolean = False)

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        OnlyHistory = OnlyHistoryShow
        dtiTime.Value = DateTime.Now
        If OnlyHistory Then
            sprInsulin.Visible = False
            Splitter2.Visible = False
            pnlTop.Visible = False
        End If

        ' Makes sure the insulin table exists in WSREC.DBDir before any query of this form runs.
        TableCreate(DbConnection, "", WSREC.DBDir, "insulin")

        Call SpreadSetCursor(Me)

        DateInput.Value = DateTime.Now

        ' Choice list 1 to 36 for the 부위 column. It matches indexes 1 to 36 of the point table in
        ' Get_NumArr, so a chosen site can be circled on picInsulin.
        Dim ComboCommand As New GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType
        For i As Integer = 1 To 36
            ComboCommand.Items.Add(CStr(i))
        Next

        With sprInsulin.Sheets(0)
            .RowCount = 0
            .Columns("부위").CellType = ComboCommand
            .Columns("부위").ForeColor = Color.Blue
            .Columns("부위").Font = New Font(sprInsulin.Font, FontStyle.Bold)
        End With

        With sprInsulinHistory.Sheets(0)
            .RowCount = 0
            .Columns("부위").ForeColor = Color.Blue
            .Columns("부위").Font = New Font(sprInsulinHistory.Font, FontStyle.Bold)
        End With
    End Sub
    ''' <summary>
    ''' Stores the patient and user context and moves DateInput to Ymd without reloading; the caller
    ''' then calls ListLoad to fill the grids. Optional values left out are stored as empty strings
    ''' and so are written empty into vs and nstpr.
    ''' </summary>
    Public Sub FirstSetting(tUsrR As cspVarSetup.clsVarSetup.userRecord,
                            Saup As String, Chart As String, Ymd As String,
                            Optional Suname As String = "", Optional Yuhyung As String = "", Optional Jinchal As String = "",
                            Optional IbYmd As String = "", Optional BsCode As String = "",
                            Optional Birthday As String = "", Optional Sex As String = "",
                            Optional EMRSIGN As Integer = 0, Optional EMRSignAuto As String = "", Optional EMRSignFile As String = "")
        ' Cleared first so that setting DateInput below does not fire a reload with a half-filled
        ' context.
        FormLoadChk = False

        ijR = New injukRecord
        ijR.Saup = Saup
        ijR.Suname = Suname
        ijR.Chart = Chart
        ijR.Ymd = Ymd
        ijR.Yuhyung = Yuhyung
        ijR.Jinchal = Jinchal
        ijR.IbYmd = IbYmd
        ijR.BsCode = BsCode
        ' A Birthday whose numeric value is below 999 is taken as the age itself, e.g. "45" gives
        ' Nai "45" and an empty Birthday gives "0". A longer value is passed with Ymd to
        ' AgeCalculate, and the first three characters of its result are read as a number.
        If Val(Birthday) < 999 Then
            ijR.Nai = Val(Birthday).ToString()
        Else
            ijR.Nai = Val(Strings.Left(AgeCalculate(Ymd, Birthday), 3)).ToString()
        End If
        ijR.Sex = Sex
        ijR.EMRSIGN = EMRSIGN
        ijR.EMRSignAuto = EMRSignAuto
        ijR.EMRSignFile = EMRSignFile
        mUsrR = tUsrR

        ' The mask splits an eight-digit yyyyMMdd number into yyyy-MM-dd so IsDate can check it. A
        ' blank or malformed Ymd falls back to today.
        Dim tmpYmd As String = Format(Val(ijR.Ymd), "0000-00-00")
        If IsDate(tmpYmd) Then
            DateInput.Value = CDate(tmpYmd)
        Else
            DateInput.Value = DateTime.Now
        End If
        FormLoadChk = True
    End Sub
    ''' <summary>
    ''' Reloads both grids for the setup date ijR.Ymd. Also used after save and delete, and by the
    ''' cancel button to drop unsaved edits.
    ''' </summary>
    Public Sub ListLoad()
        ListLoad_Now(ijR.Ymd)
        ListLoad_History(ijR.Ymd)
    End Sub

#Region "데이터 표시"
    ''' <summary>
    ''' Writes one record into the next row of Spread, advancing the caller's Row by one through
    ''' ByRef and adding 30 rows whenever the sheet is full. A record with Auto 0 only gets code and
    ''' name, is greyed and has no Tag, so it counts as new on save. A stored record also gets its
    ''' Tag and the other values.
    ''' </summary>
    Private Sub SpreadDisplay(ByVal Spread As FarPoint.Win.Spread.FpSpread, ByRef Row As Integer, ByVal isR As insulinRecord)
        With Spread.Sheets(0)
            Row = Row + 1
            If Row >= .RowCount Then
                .RowCount += 30
            End If
            ' Clears the flag on this local copy only, so the copy put into the Tag is always a
            ' data row, never a heading.
            isR.Header = False

            .Cells(Row, .Columns("코드").Index).Value = isR.ysCode
            .Cells(Row, .Columns("명칭").Index).Value = isR.Myung
            ' Only records read from the insulin table carry a key; order lines from ListLoad_Now
            ' have Auto 0.
            If isR.Auto = 0 Then
                .Cells(Row, 0, Row, .ColumnCount - 1).ForeColor = Color.Gray
            Else
                .Cells(Row, 0).Tag = isR
                ' Time is shown as HH:mm; InsulinSave strips the colon back out before storing.
                .Cells(Row, .Columns("시간").Index).Value = Strings.Left(isR.Time, 2) + ":" + Mid(isR.Time, 3, 2)
                .Cells(Row, .Columns("Blood").Index).Value = isR.Blood
                .Cells(Row, .Columns("Urine").Index).Value = isR.Urine
                .Cells(Row, .Columns("용량").Index).Value = isR.Volume
                .Cells(Row, .Columns("부위").Index).Value = isR.Part
                .Cells(Row, .Columns("메모").Index).Value = isR.Memo
                .Cells(Row, .Columns("User").Index).Value = isR.Inuser
                ' The isAuto column carries the key, so InsulinSave and the Delete key can tell
                ' stored rows from new ones.
                .Cells(Row, .Columns("isAuto").Index).Value = isR.Auto
            End If
        End With
    End Sub
#End Region

#Region "리스트 불러오기"
    ''' <summary>
    ''' Fills sprInsulin with the active insulin records of Ymd ordered by time. Unless kSetup11 of
    ''' the branch setup is "Y", it then appends, as grey new rows, that day's matching orders whose
    ''' codes are not already recorded. In history-only mode, or when no Saup is set, it returns
    ''' without touching the grid.
    ''' </summary>
    Private Sub ListLoad_Now(Ymd As String)
        If OnlyHistory Then
            Exit Sub
        End If
        If ijR.Saup = "" Then
            Exit Sub
        End If

        Dim Row As Integer
        Dim SQL As String
        Dim dt As DataTable
        Dim isR As insulinRecord
        Row = -1

        ' DateInput is moved to Ymd with FormLoadChk off, so this call does not recurse through
        ' dtiYmd_ValueChanged.
        If IsDate(Format(Val(Ymd), "0000-00-00")) Then
            FormLoadChk = False
            DateInput.Value = CDate(Format(Val(Ymd), "0000-00-00"))
            FormLoadChk = True
        End If

        ' Refresh clears any site ring DrawCircle drew for the previous rows.
        picInsulin.Refresh()
        sprInsulin.Sheets(0).RowCount = 0
        ' Emptying first drops all old rows, cell types and Tags; 30 blank rows are then ready for
        ' typing.
        sprInsulin.Sheets(0).RowCount = 30

        Dim yscodeArr As New List(Of String)

        SQL = " SELECT * FROM insulin "
        SQL += " WHERE is_ymd = '" & SqlText(Ymd) & "' "
        SQL += " AND is_chart = '" & SqlText(ijR.Chart) & "' "
        SQL += " AND is_dc <> '1' "
        SQL += " ORDER BY is_time "
        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            For Each dRow As DataRow In dt.Rows
                isR = New insulinRecord
                Call insulinStructureRead(dRow, isR)
                Call SpreadDisplay(sprInsulin, Row, isR)
                ' Codes are collected already escaped, because they are pasted into the NOT IN
                ' list below.
                yscodeArr.Add(SqlText(isR.ysCode))
            Next
        End If
        dt.Dispose()

        ' Order lines are read from a per-month table named jy plus the yyyyMM part of ijR.Ymd, in
        ' the directory JinryoDir plus Saup. The filter uses ijR.Ymd and the stored Yuhyung and
        ' Jinchal rather than the Ymd argument.
        If PatientSetupRecords(CInt(Val(ijR.Saup))).kSetup11 <> "Y" Then
            Dim sTable As String = $"jy{Strings.Left(ijR.Ymd, 6)}"
            Dim jeDir As String = WSREC.JinryoDir & ijR.Saup

            SQL = $"SELECT jy_yscode, jy_myung FROM {sTable}
                        WHERE jy_saup = '{SqlText(ijR.Saup)}'
                        AND jy_chart = '{SqlText(ijR.Chart)}'
                        AND jy_ymd = '{SqlText(ijR.Ymd)}'
                        AND jy_yuhyung = '{SqlText(ijR.Yuhyung)}'
                        AND jy_jinchal = '{SqlText(ijR.Jinchal)}'
                        AND jy_hcode = '04'
                        AND jy_mcode IN ('42', '91')
                        AND jy_dc <> '1' "
            ' Excludes codes already saved that day, e.g. recorded codes A and B give NOT IN
            ' ('A','B'). With none recorded the clause is left out, since an empty IN list is not
            ' valid SQL.
            If yscodeArr.Count > 0 Then
                SQL += $" AND jy_yscode NOT IN ('{Join(yscodeArr.ToArray(), "','")}')"
            End If

            dt = My_SELECT(DbConnection, SQL, jeDir)
            If dt.Rows.Count > 0 Then
                For Each dRow As DataRow In dt.Rows
                    isR = New insulinRecord
                    isR.ysCode = Trim(dRow.Item("jy_yscode") & "")
                    isR.Myung = Trim(dRow.Item("jy_myung") & "")
                    Call SpreadDisplay(sprInsulin, Row, isR)
                Next
            End If
            dt.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Loads the next batch of older dates when the user scrolls until the last row of the history
    ''' grid is in view.
    ''' </summary>
    Private Sub sprInsulinHistory_TopChange(sender As Object, e As FarPoint.Win.Spread.TopChangeEventArgs) Handles sprInsulinHistory.TopChange
        Dim ViewportBottomRow As Integer = sprInsulinHistory.GetViewportBottomRow(0)

        With sprInsulinHistory.Sheets(0)
            If .RowCount < 1 Then Exit Sub

            ' The last row's Tag gives the oldest loaded date. ListLoad_History with ReLoad then
            ' reads only strictly earlier dates, so no date is listed twice.
            If ViewportBottomRow = sprInsulinHistory.Sheets(0).RowCount - 1 Then
                Dim isR As insulinRecord = .Cells(.RowCount - 1, 0).Tag
                Dim Ymd As String = isR.Ymd
                Call ListLoad_History(Ymd, True)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Keeps the two grids scrolled to the same left column, in both directions, so their matching
    ''' columns stay lined up.
    ''' </summary>
    Private Sub sprInsulin_LeftChange(sender As Object, e As FarPoint.Win.Spread.LeftChangeEventArgs) Handles sprInsulin.LeftChange, sprInsulinHistory.LeftChange
        Dim tSpread As FarPoint.Win.Spread.FpSpread
        Dim uSpread As FarPoint.Win.Spread.FpSpread

        If sender.Name = sprInsulin.Name Then
            tSpread = sprInsulin
            uSpread = sprInsulinHistory
        Else
            tSpread = sprInsulinHistory
            uSpread = sprInsulin
        End If

        Dim LeftColumn As Integer = tSpread.GetViewportLeftColumn(0)
        uSpread.SetViewportLeftColumn(0, LeftColumn)
    End Sub
    ''' <summary>
    ''' Lists up to 30 distinct dates of active records for the chart, newest first. Each date gets
    ''' a bold heading row spanning all columns, with its records below in time order. With ReLoad
    ''' the rows are appended after the current last row and only dates before Ymd are read;
    ''' otherwise the grid is cleared and dates up to and including Ymd are read.
    ''' </summary>
    Private Sub ListLoad_History(Ymd As String, Optional ReLoad As Boolean = False)
        Dim Row As Integer = -1
        Dim CurYmd As String = ""
        Dim SQL As String
        Dim dt As DataTable

        picInsulin.Refresh()

        If ReLoad Then
            ' Starting from the last existing row makes SpreadDisplay and the heading logic below
            ' append after it.
            Row = sprInsulinHistory.Sheets(0).RowCount - 1
        Else
            sprInsulinHistory.Sheets(0).RowCount = 0
        End If

        SQL = " SELECT A.* FROM insulin A, "
        ' Derived table B picks the 30 latest dates; joining on is_ymd then returns every record
        ' of those dates, however many records each date has.
        SQL += " (SELECT is_ymd FROM insulin WHERE is_chart = '" & SqlText(ijR.Chart) & "' AND is_dc <> '1' AND is_ymd " & IIf(ReLoad, "<", "<=") & " '" & SqlText(Ymd) & "' GROUP BY is_ymd DESC LIMIT 30) B"
        SQL += " WHERE A.is_ymd = B.is_ymd "
        SQL += " AND A.is_chart = '" & SqlText(ijR.Chart) & "' "
        SQL += " AND A.is_dc <> '1' "
        SQL += " ORDER BY A.is_ymd DESC , A.is_time "
        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        With sprInsulinHistory.Sheets(0)
            If dt.Rows.Count > 0 Then
                For Each dRow As DataRow In dt.Rows
                    Dim isR As insulinRecord = New insulinRecord
                    Call insulinStructureRead(dRow, isR)

                    ' A new date starts a heading row, and the record itself goes into the
                    ' following row through SpreadDisplay, so each date takes one row more than
                    ' its record count.
                    If CurYmd <> isR.Ymd Then
                        Row = Row + 1
                        If Row >= .RowCount Then
                            ' Rows are added in steps of 100; the trim after the loop removes the
                            ' unused tail.
                            .RowCount += 100
                        End If
                        isR.Header = True
                        ' The heading keeps a Header copy of the first record of its date, which
                        ' the double-click handler reads for the date.
                        .Cells(Row, 0).Tag = isR

                        .Cells(Row, 0).CellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType With {
                            .ReadOnly = True
                        }
                        .Cells(Row, 0).Font = New Font(sprInsulinHistory.Font, FontStyle.Bold)
                        .Cells(Row, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                        .Cells(Row, 0).BackColor = Color.LightSteelBlue
                        .Cells(Row, 0).ForeColor = Color.Black
                        .Cells(Row, 0).Value = Format(Val(isR.Ymd), "0000-00-00")

                        .AddSpanCell(Row, 0, 1, .ColumnCount)
                    End If

                    Call SpreadDisplay(sprInsulinHistory, Row, isR)
                    CurYmd = isR.Ymd
                Next
            End If

            ' Cuts the sheet to the last row holding data, so the bottom-row test in
            ' sprInsulinHistory_TopChange fires only at the real end of the list.
            .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
        End With

        dt = Nothing
    End Sub
#End Region

    ''' <summary>
    ''' Copies one insulin row into isR. Text columns are joined with "" so a DBNull becomes an
    ''' empty string before Trim. is_auto and is_volume are assigned directly, so they must hold
    ''' numeric values.
    ''' </summary>
    Private Sub insulinStructureRead(ByVal dR As DataRow, ByRef isR As insulinRecord)
        isR = New insulinRecord
        isR.Auto = dR.Item("is_auto")
        isR.Ymd = Trim(dR.Item("is_ymd") & "")
        isR.Time = Trim(dR.Item("is_time") & "")
        isR.Chart = Trim(dR.Item("is_chart") & "")
        isR.Ibymd = Trim(dR.Item("is_ibymd") & "")
        isR.Blood = Trim(dR.Item("is_blood") & "")
        isR.Urine = Trim(dR.Item("is_urine") & "")
        isR.ysCode = Trim(dR.Item("is_yscode") & "")
        isR.Myung = Trim(dR.Item("is_myung") & "")
        isR.Volume = dR.Item("is_volume")
        isR.Part = Trim(dR.Item("is_part") & "")
        isR.Nurse = Trim(dR.Item("is_nurse") & "")
        isR.DC = Trim(dR.Item("is_dc") & "")
        isR.Inuser = Trim(dR.Item("is_inuser") & "")
        isR.InDate = Trim(dR.Item("is_indate") & "")
        isR.InSign = Trim(dR.Item("is_insign") & "")
        isR.upuser = Trim(dR.Item("is_upuser") & "")
        isR.upDate = Trim(dR.Item("is_update") & "")
        isR.upSign = Trim(dR.Item("is_upsign") & "")
        isR.DCuser = Trim(dR.Item("is_dcuser") & "")
        isR.DCDate = Trim(dR.Item("is_dcdate") & "")
        isR.DCSign = Trim(dR.Item("is_dcsign") & "")
        isR.Memo = Trim(dR.Item("is_memo") & "")
    End Sub

#Region "Save 관련"
    ''' <summary>
    ''' Escapes a value for a quoted SQL literal by doubling each backslash first and then each
    ''' single quote, e.g. O'B\ becomes O''B\\.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Replace(Value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Saves every row of sprInsulin that has a code. New rows are inserted, stored rows are
    ''' updated and hidden stored rows are marked DC. For each saved row, the blood value is written
    ''' to vs at the same time, and the first four entries go into the day's nstpr slots. Called
    ''' through Transaction by btnSave_Click.
    ''' </summary>
    Private Sub InsulinSave()
        If Trim(ijR.Chart) = "" Then
            Call Msg("선택된 환자가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' The record date comes from DateInput, not ijR.Ymd, so a date picked on the form is saved
        ' to that date.
        Dim Ymd As String = Format(DateInput.Value, "yyyyMMdd")
        Dim SysDate As String = Format(Date.Now, "yyyyMMddHHmmss")
        Dim SQL As String
        Dim EmptyRow As Boolean

        ' Maps the index a record will take in irArr to "1" when its time, volume or site failed
        ' the check, and to "0" otherwise. The save loop reads it by the same index.
        Dim RowDisplay As New Dictionary(Of Integer, String)

        ' The signature check comes before any validation; a False result ends the save with
        ' nothing written.
        If EMRSignCheck("인슐린처방", "저장", Ymd, mUsrR, ijR.EMRSIGN, ijR.EMRSignAuto, ijR.EMRSignFile) = False Then
            Exit Sub
        End If

        Dim irArr As New List(Of insulinRecord)

        '입력체크
        With sprInsulin.Sheets(0)
            ' Scans to the last row holding data, hidden rows included, so rows deleted with the
            ' Delete key are still seen.
            For i As Integer = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                Dim isR As insulinRecord = New insulinRecord
                isR.Auto = CInt(Val(.Cells(i, .Columns("isAuto").Index).Value))
                ' Values are escaped here as they are read, so the SQL below pastes the isR fields
                ' directly without calling SqlText again.
                isR.ysCode = SqlText(Trim(.Cells(i, .Columns("코드").Index).Value))
                If isR.ysCode <> "" Then
                    isR.Myung = SqlText(Trim(.Cells(i, .Columns("명칭").Index).Value))
                    isR.Time = SqlText(Replace(.Cells(i, .Columns("시간").Index).Text, ":", ""))

                    ' The time must form a valid HH:mm, e.g. 0930 gives 09:30 and passes, while
                    ' 2561 gives 25:61 and fails.
                    If Not IsDate(Strings.Left(isR.Time, 2) + ":" + Mid(isR.Time, 3, 2)) Then
                        EmptyRow = True
                        If Not RowDisplay.ContainsKey(irArr.Count) Then
                            RowDisplay.Add(irArr.Count, "1")
                        End If
                    End If

                    ' A hidden row is one removed with the Delete key.
                    isR.DcData = IIf(.Rows(i).Visible, False, True)
                    isR.Volume = .Cells(i, .Columns("용량").Index).Value
                    If isR.Volume <= 0 Then
                        EmptyRow = True
                        If Not RowDisplay.ContainsKey(irArr.Count) Then
                            RowDisplay.Add(irArr.Count, "1")
                        End If
                    End If

                    isR.Part = SqlText(Trim(.Cells(i, .Columns("부위").Index).Value))
                    ' The site must be 1 to 36, the range of the 부위 combo and of the clickable
                    ' points.
                    If Val(isR.Part) < 1 Or Val(isR.Part) > 36 Then
                        EmptyRow = True
                        If Not RowDisplay.ContainsKey(irArr.Count) Then
                            RowDisplay.Add(irArr.Count, "1")
                        End If
                    End If

                    isR.Blood = SqlText(Trim(.Cells(i, .Columns("Blood").Index).Value))
                    isR.Urine = SqlText(Trim(.Cells(i, .Columns("Urine").Index).Value))
                    isR.Memo = SqlText(Trim(.Cells(i, .Columns("메모").Index).Value))
                    ' Added only when no check failed, so a "1" entered above is never
                    ' overwritten.
                    If Not RowDisplay.ContainsKey(irArr.Count) Then
                        RowDisplay.Add(irArr.Count, "0")
                    End If
                    irArr.Add(isR)
                End If
            Next
        End With

        ' Answering Yes still leaves the flagged rows out: the loop below skips every index marked
        ' "1", whether the row is visible or hidden.
        If EmptyRow Then
            If Msg("입력이 완료되지 않은 부분이 있습니다. 저장하시겠습니까?" & vbCrLf & "(시간, 용량 및 부위는 필수 입력입니다.)", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                Exit Sub
            End If
        End If

        If irArr.Count = 0 Then
            Call Msg("저장할 데이터가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' Empties the four glucose and insulin slots of the day's nstpr row before refilling them.
        ' Returns that row's key, or 0 when the day has no row.
        Dim ysAuto As Integer = NtprClear(Ymd)
        ' Counts the saved non-DC rows to pick the nstpr slot; only values 1 to 4 are written,
        ' because NtprSave ignores higher ones.
        Dim idx As Integer = 0

        For i As Integer = 0 To irArr.Count - 1
            If RowDisplay(i) = "1" Then Continue For

            With irArr(i)
                ' A hidden stored row is marked DC with user, time and signature. A hidden new row
                ' was never stored, so only the vs cleanup runs for it.
                If .DcData Then
                    If .Auto > 0 Then
                        SQL = " UPDATE insulin SET "
                        SQL += " is_dc = '1', "
                        SQL += " is_dcuser = '" & SqlText(mUsrR.ID) & "', "
                        SQL += " is_dcdate = '" & SysDate & "', "
                        SQL += " is_dcsign = '" & SqlText(ijR.EMRSignAuto) & "' "
                        SQL += " WHERE is_auto = " & .Auto

                        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
                    End If

                    ' The DC mode of vsSave blanks the glucose at this time, or marks the vs row
                    ' DC when it holds no other value.
                    Call vsSave(Ymd, .Time, "", True)
                Else
                    If .Auto > 0 Then
                        SQL = " UPDATE insulin SET "
                        SQL += " is_time = '" & .Time & "', "
                        SQL += " is_blood = '" & .Blood & "', "
                        SQL += " is_urine = '" & .Urine & "', "
                        SQL += " is_yscode = '" & .ysCode & "', "
                        SQL += " is_myung = '" & .Myung & "', "
                        SQL += " is_volume = '" & .Volume & "', "
                        SQL += " is_part = '" & .Part & "', "
                        SQL += " is_upuser = '" & SqlText(mUsrR.ID) & "', "
                        SQL += " is_update = '" & SysDate & "', "
                        SQL += " is_upsign = '" & SqlText(ijR.EMRSignAuto) & "', "
                        SQL += " is_memo = '" & .Memo & "' "
                        SQL += " WHERE is_auto = " & .Auto

                        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
                    Else
                        ' New rows get is_nurse from the user name and is_dc '0'; the key is_auto
                        ' is left for the database to assign.
                        SQL = " REPLACE INTO insulin("
                        SQL += " is_ymd, is_time, is_chart, is_ibymd, is_blood, is_urine, "
                        SQL += " is_yscode, is_myung, is_volume, is_part, is_nurse, is_dc, "
                        SQL += " is_inuser, is_indate, is_insign, is_memo "
                        SQL += " ) VALUES ( "
                        SQL += " '" & Ymd & "', '" & .Time & "', '" & SqlText(ijR.Chart) & "', '" & SqlText(ijR.IbYmd) & "', '" & .Blood & "', '" & .Urine & "', "
                        SQL += " '" & .ysCode & "', '" & .Myung & "', '" & .Volume & "', '" & .Part & "', '" & SqlText(mUsrR.Name) & "', '0', "
                        SQL += " '" & SqlText(mUsrR.ID) & "', '" & SysDate & "', '" & SqlText(ijR.EMRSignAuto) & "', '" & .Memo & "' "
                        SQL += " ) "

                        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
                    End If

                    ' Copies the blood value as glucose into vs at the same date and time; vsSave
                    ' skips this when the value is blank.
                    Call vsSave(Ymd, .Time, .Blood)

                    idx += 1
                    Call NtprSave(ysAuto, Ymd, .Time, .Blood, .Myung, .Volume, idx)
                    ' After the first slot creates the nstpr row, its key is read back, so the
                    ' second to fourth rows update that row instead of inserting again.
                    If ysAuto = 0 Then ysAuto = DpQueryFirst(Of Integer)(DbConnection, " SELECT ntpr_auto FROM nstpr WHERE ntpr_ymd = @Ymd AND ntpr_chart = @Chart ", New With {Ymd, .Chart = ijR.Chart}, WSREC.DBDir)
                End If
            End With
        Next
        DevComponents.DotNetBar.ToastNotification.Show(sprInsulin, "저장되었습니다.", DevComponents.DotNetBar.eToastPosition.MiddleCenter)

        ' The reload shows the stored keys and removes the hidden rows and the grey order lines
        ' that were saved.
        Call ListLoad()
    End Sub

    ''' <summary>
    ''' Keeps the glucose value of the vs row at Ymd and Time in step with an insulin record. Normal
    ''' mode inserts a row when none is active at that time, and otherwise updates vs_glucose. DC
    ''' mode does nothing when no row exists, marks the row DC when none of the listed columns has a
    ''' value, and otherwise only blanks vs_glucose through the final UPDATE, since BST is empty
    ''' then. Time and BST arrive already escaped from both callers.
    ''' </summary>
    Private Sub vsSave(Ymd As String, Time As String, BST As String, Optional DC As Boolean = False)
        ' In normal mode a blank glucose value writes nothing, so an insulin row without blood
        ' never creates an empty vs row.
        If DC = False And Trim(BST) = "" Then Exit Sub

        Dim vsAuto As Integer = 0
        Dim SysDate As String = Format(Date.Now, "yyyyMMddHHmmss")
        Dim SQL As String
        Dim dt As DataTable
        Dim ColumnArr As New List(Of String)
        Dim OtherData As Boolean = False

        ' Columns other than glucose; a vs row with any of them filled is kept when an insulin
        ' record is removed.
        ColumnArr.AddRange({"vs_hulap1", "vs_hulap2", "vs_maekbak", "vs_cheon", "vs_hohup", "vs_weight", "vs_height",
                            "vs_bmi", "vs_intake", "vs_urine", "vs_stools", "vs_fluids", "vs_blood", "vs_aspiration",
                            "vs_drainage", "vs_vomitus", "vs_spo2"})

        SQL = " SELECT vs_auto, " & Join(ColumnArr.ToArray(), ", ") & " FROM vs "
        SQL += " WHERE vs_chart = '" & SqlText(ijR.Chart) & "' "
        SQL += " AND vs_ymd = '" & Ymd & "' "
        SQL += " AND vs_time = '" & Time & "' "
        SQL += " ANd vs_dc <> '1' "
        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            ' If several rows are active at the same time, only the first match is used.
            vsAuto = dt.Rows(0).Item("vs_auto")
            If DC Then
                For i As Integer = 0 To ColumnArr.Count - 1
                    If Trim(dt.Rows(0).Item(ColumnArr(i)) & "") <> "" Then
                        OtherData = True
                    End If
                Next
            End If
        End If
        dt = Nothing

        ' Nothing to remove when no vs row exists at that time.
        If DC And vsAuto <= 0 Then Exit Sub

        If DC And vsAuto > 0 Then
            If OtherData = False Then
                SQL = " UPDATE vs SET "
                SQL += " vs_dc = '1', "
                SQL += " vs_dcdate = '" & SysDate & "', "
                SQL += " vs_dcsign = '" & SqlText(ijR.EMRSignAuto) & "' "
                SQL += " WHERE vs_auto = " & vsAuto
                Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
                Exit Sub
            End If
        ElseIf vsAuto <= 0 Then
            SQL = " REPLACE INTO vs("
            SQL += " vs_saup, vs_chart, vs_ibymd, vs_ymd, vs_time, vs_yuhyung, "
            SQL += " vs_bscode, vs_jinchal, vs_suname, vs_nurse, vs_username, vs_glucose, "
            SQL += " vs_dc, vs_indate, vs_insign "
            SQL += " ) VALUES ( "
            SQL += " '" & SqlText(ijR.Saup) & "' , '" & SqlText(ijR.Chart) & "', '" & SqlText(ijR.IbYmd) & "', '" & Ymd & "', '" & Time & "', '" & SqlText(ijR.Yuhyung) & "', "
            SQL += " '" & SqlText(ijR.BsCode) & "', '" & SqlText(ijR.Jinchal) & "', '" & SqlText(ijR.Suname) & "', '" & SqlText(mUsrR.Name) & "', '" & SqlText(mUsrR.ID) & "', '" & BST & "', "
            SQL += " '0', '" & SysDate & "', '" & SqlText(ijR.EMRSignAuto) & "' "
            SQL += " ) "
            Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
            Exit Sub
        End If

        ' Reached in normal mode when a row exists, and in DC mode when the row holds other
        ' values; in DC mode BST is empty, so only the glucose is blanked.
        SQL = " UPDATE vs SET "
        SQL += " vs_glucose = '" & BST & "', "
        SQL += " vs_upuser = '" & SqlText(mUsrR.ID) & "', "
        SQL += " vs_update = '" & SysDate & "', "
        SQL += " vs_upsign = '" & SqlText(ijR.EMRSignAuto) & "' "
        SQL += " WHERE vs_auto = " & vsAuto
        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Finds the nstpr row of Ymd for the chart, blanks its four glucose, time, insulin and
    ''' insulin-name slots, and sets the user name. Returns that row's key, or 0 when the day has no
    ''' row, which tells NtprSave to insert.
    ''' </summary>
    Private Function NtprClear(Ymd As String) As Integer
        Dim ntprAuto As Integer = 0
        Dim SQL As String = " SELECT ntpr_auto FROM nstpr "
        SQL += " WHERE ntpr_ymd = '" & Ymd & "' "
        SQL += " AND ntpr_chart = '" & SqlText(ijR.Chart) & "' "

        Dim dt As DataTable = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            ntprAuto = dt.Rows(0).Item("ntpr_auto")
        End If

        dt = Nothing

        For i As Integer = 1 To 4
            Call NtprUpdate(ntprAuto, i, "", "", "", "")
        Next

        Return ntprAuto
    End Function

    ''' <summary>
    ''' Writes one slot set of an nstpr row. tIndex 1 to 4 is appended to the column names, e.g. 2
    ''' gives ntpr_glucose2, ntpr_glucosetime2, ntpr_insulintime2, ntpr_insulin2 and ntpr_ninsulin2.
    ''' The same time goes into both time columns, and the values come already escaped from
    ''' InsulinSave.
    ''' </summary>
    Private Sub NtprUpdate(ntprAuto As Integer, tIndex As String, tBST As String, tTime As String, tMyung As String, tVolume As String)
        Dim SQL As String

        SQL = " UPDATE nstpr SET "
        SQL += " ntpr_glucose" & tIndex & " = '" & tBST & "', "
        SQL += " ntpr_glucosetime" & tIndex & " = '" & tTime & "', "
        SQL += " ntpr_insulintime" & tIndex & " = '" & tTime & "', "
        SQL += " ntpr_insulin" & tIndex & " = '" & tVolume & "', "
        SQL += " ntpr_ninsulin" & tIndex & " = '" & tMyung & "', "
        SQL += " ntpr_username = '" & SqlText(mUsrR.Name) & "' "
        SQL += " WHERE ntpr_auto = " & ntprAuto

        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Puts one insulin record into slot Index of the day's nstpr row. With an existing key it
    ''' updates that slot. With key 0 it inserts a full row in which only slot Index of the glucose,
    ''' time, insulin and name groups is filled and every other field is empty. An Index above 4 is
    ''' ignored, so at most four records per day reach nstpr.
    ''' </summary>
    Private Sub NtprSave(ntprAuto As Integer, Ymd As String, Time As String, BST As String, Myung As String, Volume As String, Index As Integer)
        Dim SQL As String

        If Index > 4 Then
            Exit Sub
        End If

        If ntprAuto > 0 Then
            Call NtprUpdate(ntprAuto, Index, BST, Time, Myung, Volume)
            Exit Sub
        End If

        Dim DayCount As Integer = 0
        Try
            ' Day count of the stay, with the admission day counted as 1: admission and record on
            ' the same day give 1, and the next day gives 2. If either date fails to parse, the
            ' exception is swallowed and 0 is stored.
            DayCount = (Date.Parse(Format(Val(Ymd), "0000-00-00")) - Date.Parse(Format(Val(ijR.IbYmd), "0000-00-00"))).Days + 1
        Catch
        End Try

        ' Five slots, so Index can be used directly. Slot 0 stays unused; only the entry at Index
        ' is set, and the others stay Nothing and become empty strings in the SQL.
        Dim tBST() As String = New String(4) {}
        tBST(Index) = BST
        Dim tTime() As String = New String(4) {}
        tTime(Index) = Time
        Dim tVolume() As String = New String(4) {}
        tVolume(Index) = Volume
        Dim tMyung() As String = New String(4) {}
        tMyung(Index) = Myung

        SQL = " REPLACE INTO nstpr("
        SQL += " ntpr_ibymd, ntpr_ymd, ntpr_check, ntpr_gubun, ntpr_saup, ntpr_chart, "
        SQL += " ntpr_yuhyung, ntpr_jinchal, ntpr_bscode, ntpr_suname, ntpr_nai, ntpr_sex, "
        SQL += " ntpr_jumin, ntpr_ibterm, ntpr_tel, ntpr_juso, ntpr_temperature1, ntpr_temperature2, "
        SQL += " ntpr_temperature3, ntpr_temperature4, ntpr_pulse1, ntpr_pulse2, ntpr_pulse3, ntpr_pulse4, "
        SQL += " ntpr_respire1, ntpr_respire2, ntpr_respire3, ntpr_respire4, ntpr_bplow1, ntpr_bplow2, "
        SQL += " ntpr_bplow3, ntpr_bplow4, ntpr_bphigh1, ntpr_bphigh2, ntpr_bphigh3, ntpr_bphigh4, "
        SQL += " ntpr_glucose1, ntpr_glucose2, ntpr_glucose3, ntpr_glucose4, ntpr_oral1, ntpr_oral2, "
        SQL += " ntpr_oral3, ntpr_parenteral1, ntpr_parenteral2, ntpr_parenteral3, ntpr_totalintake1, ntpr_totalintake2, "
        SQL += " ntpr_totalintake3, ntpr_urine1, ntpr_urine2, ntpr_urine3, ntpr_stool1, ntpr_stool2, "
        SQL += " ntpr_stool3, ntpr_drainage1, ntpr_drainage2, ntpr_drainage3, ntpr_totaloutput1, ntpr_totaloutput2, "
        SQL += " ntpr_totaloutput3, ntpr_fluid1, ntpr_fluid2, ntpr_fluid3, ntpr_mixed1, ntpr_mixed2, "
        SQL += " ntpr_mixed3, ntpr_breakfirst1, ntpr_breakfirst2, ntpr_breakfirst3, ntpr_lunch1, ntpr_lunch2, "
        SQL += " ntpr_lunch3, ntpr_dinner1, ntpr_dinner2, ntpr_dinner3, ntpr_tube1, ntpr_tube2, "
        SQL += " ntpr_tube3, ntpr_tubefeeding1, ntpr_tubefeeding2, ntpr_tubefeeding3, ntpr_cprstart, ntpr_cprend, "
        SQL += " ntpr_oxygenkeep, ntpr_oxygenout, ntpr_oxygen, ntpr_artificialkeep, ntpr_artificialout, ntpr_tintubation, "
        SQL += " ntpr_erorder1, ntpr_erorder2, ntpr_erorder3, ntpr_erorder4, ntpr_nursesign1, ntpr_nursesign2, "
        SQL += " ntpr_nursesign3, ntpr_username, ntpr_etc1, ntpr_etc2, ntpr_etc3, ntpr_etc4, "
        SQL += " ntpr_etc5, ntpr_glucosetime1, ntpr_glucosetime2, ntpr_glucosetime3, ntpr_glucosetime4, ntpr_insulin1, "
        SQL += " ntpr_insulin2, ntpr_insulin3, ntpr_insulin4, ntpr_insulintime1, ntpr_insulintime2, ntpr_insulintime3, "
        SQL += " ntpr_insulintime4, ntpr_oxygen1, ntpr_oxygen2, ntpr_oxygen3, ntpr_vstime1, ntpr_vstime2, "
        SQL += " ntpr_vstime3, ntpr_vstime4, ntpr_ninsulin1, ntpr_ninsulin2, ntpr_ninsulin3, ntpr_ninsulin4, "
        SQL += " ntpr_ekgstart, ntpr_ekgend, ntpr_ekgspo2 "
        SQL += " ) VALUES ( "
        SQL += " '" & SqlText(ijR.IbYmd) & "', '" & SqlText(Ymd) & "', '0', '0', '" & SqlText(ijR.Saup) & "', '" & SqlText(ijR.Chart) & "', "
        SQL += " '" & SqlText(ijR.Yuhyung) & "', '" & SqlText(ijR.Jinchal) & "', '" & SqlText(ijR.BsCode) & "', '" & SqlText(ijR.Suname) & "', '" & SqlText(ijR.Nai) & "', '" & SqlText(ijR.Sex) & "', "
        ' The value after ntpr_jumin is DayCount for ntpr_ibterm, the only unquoted number in the
        ' list.
        SQL += " '', " & DayCount & ", '', '', '', '', "
        SQL += " '', '', '', '', '', '', "
        SQL += " '', '', '', '', '', '', "
        SQL += " '', '', '', '', '', '', "
        ' ntpr_glucose1 to ntpr_glucose4 take tBST(1) to tBST(4). The value list must keep the
        ' same order and count as the column list above.
        SQL += " '" & tBST(1) & "', '" & tBST(2) & "', '" & tBST(3) & "', '" & tBST(4) & "', '', '', "
        SQL += " '', '', '', '', '', '', "
        SQL += " '', '', '', '', '', '', "
        SQL += " '', '', '', '', '', '', "
        SQL += " '', '', '', '', '', '', "
        SQL += " '', '', '', '', '', '', "
        SQL += " '', '', '', '', '', '', "
        SQL += " '', '', '', '', '', '', "
        SQL += " '', '', '', '', '', '', "
        SQL += " '', '', '', '', '', '', "
        SQL += " '', '" & SqlText(mUsrR.Name) & "', '', '', '', '', "
        ' These fill ntpr_glucosetime1 to 4, ntpr_insulin1 to 4 and then ntpr_insulintime1 to 4,
        ' with the same time used for glucose and insulin.
        SQL += " '', '" & tTime(1) & "', '" & tTime(2) & "', '" & tTime(3) & "', '" & tTime(4) & "', '" & tVolume(1) & "', "
        SQL += " '" & tVolume(2) & "', '" & tVolume(3) & "', '" & tVolume(4) & "', '" & tTime(1) & "', '" & tTime(2) & "', '" & tTime(3) & "', "
        SQL += " '" & tTime(4) & "', '', '', '', '', '', "
        ' ntpr_ninsulin1 to 4 take the insulin names.
        SQL += " '', '', '" & tMyung(1) & "', '" & tMyung(2) & "', '" & tMyung(3) & "', '" & tMyung(4) & "', "
        SQL += " '', '', '' "
        SQL += " )"

        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Runs InsulinSave inside Transaction with the shared DbConnection.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Call Transaction(DbConnection, AddressOf InsulinSave)
    End Sub

    ''' <summary>
    ''' Marks every active insulin record of the DateInput date DC, blanks the matching vs glucose
    ''' values and the day's nstpr slots, then reloads. It needs, in this order, a chart, a passed
    ''' signature check, aDelete equal to "1" and a Yes to the confirmation.
    ''' </summary>
    Private Sub InsulinDelete()
        If Trim(ijR.Chart) = "" Then
            Call Msg("선택된 환자가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim Ymd As String = Format(DateInput.Value, "yyyyMMdd")
        Dim SQL As String

        If EMRSignCheck("인슐린처방", "삭제", Ymd, mUsrR, ijR.EMRSIGN, ijR.EMRSignAuto, ijR.EMRSignFile) = False Then
            Exit Sub
        End If

        If Trim(mUsrR.aDelete) <> "1" Then
            Call Msg(mUsrR.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If Msg(Format(DateInput.Value, "`yyyy년 MM월 dd일`") & " 인슐린 데이터를 모두 삭제하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
            Exit Sub
        End If

        ' Times are gathered before the UPDATE, because afterwards the rows are DC and would no
        ' longer be found; vsSave uses them to clear the glucose at each time.
        Dim tArr As New List(Of String)
        SQL = " SELECT is_time FROM insulin "
        SQL += " WHERE is_ymd = '" & Ymd & "' "
        SQL += " AND is_chart = '" & SqlText(ijR.Chart) & "' "
        SQL += " AND is_dc <> '1' "

        Dim dt As DataTable = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            For Each dRow As DataRow In dt.Rows
                tArr.Add(SqlText(Trim(dRow.Item("is_time") & "")))
            Next
        End If
        dt = Nothing

        If tArr.Count = 0 Then
            Call Msg("삭제할 데이터가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        SQL = " UPDATE insulin SET "
        SQL += " is_dc = '1', "
        SQL += " is_dcuser = '" & SqlText(mUsrR.ID) & "', "
        ' The DC date here comes from the database clock, while InsulinSave uses the local clock.
        SQL += " is_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
        SQL += " is_dcsign = '" & SqlText(ijR.EMRSignAuto) & "' "
        SQL += " WHERE is_ymd = '" & Ymd & "' "
        SQL += " AND is_chart = '" & SqlText(ijR.Chart) & "' "
        SQL += " AND is_dc <> '1' "

        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)

        For i As Integer = 0 To tArr.Count - 1
            Call vsSave(Ymd, tArr(i), "", True)
        Next

        Call Msg("삭제되었습니다.", MessageBoxButtons.OK, 1, "")

        ' Only blanks the slots; the nstpr row itself is kept.
        Call NtprClear(Ymd)

        Call ListLoad()
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Call Transaction(DbConnection, AddressOf InsulinDelete)
    End Sub

#End Region

#Region "spread 이벤트"
    ''' <summary>
    ''' After a choice in a combo cell, the cell type is dropped back to plain so the value stays as
    ''' text. In the code column, the shown text is the code (sub item 0) and SelectedValue is the
    ''' name (sub item 1), which fills 명칭 when not blank. The cursor then moves on.
    ''' </summary>
    Private Sub sprInsulin_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInsulin.ComboCloseUp
        Dim CboX As GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxEditingControl = e.EditingControl

        With sprInsulin.Sheets(0)
            Select Case e.Column
                Case .Columns("시간").Index
                    .Cells(e.Row, e.Column).CellType = Nothing

                Case .Columns("코드").Index
                    .Cells(e.Row, e.Column).CellType = Nothing
                    .Cells(e.Row, .Columns("코드").Index).Value = CboX.Text

                    If Trim(CboX.SelectedValue) <> "" Then
                        .Cells(e.Row, .Columns("명칭").Index).Value = CboX.SelectedValue
                    End If

            End Select

            NextCell()
        End With
    End Sub

    ''' <summary>
    ''' Drops the temporary combo of the time and code cells when the cursor leaves, so only the
    ''' active cell shows a drop-down.
    ''' </summary>
    Private Sub sprInsulin_LeaveCell(sender As Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprInsulin.LeaveCell
        With sprInsulin.Sheets(0)
            Select Case e.Column
                Case .Columns("시간").Index, .Columns("코드").Index
                    .Cells(e.Row, e.Column).CellType = Nothing
            End Select
        End With
    End Sub

    ''' <summary>
    ''' After a time is edited, the combo is removed and the time is checked against the other rows;
    ''' OverlapCheck may clear it.
    ''' </summary>
    Private Sub sprInsulin_EditModeOff(sender As Object, e As EventArgs) Handles sprInsulin.EditModeOff
        With sprInsulin.Sheets(0)
            Select Case .ActiveColumnIndex
                Case .Columns("시간").Index
                    .Cells(.ActiveRowIndex, .ActiveColumnIndex).CellType = Nothing
                    If OverlapCheck(.ActiveRowIndex) = False Then Exit Sub
                Case .Columns("코드").Index

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Insert adds a blank row above the active one. Delete hides a stored row, so InsulinSave
    ''' treats it as DC, and moves to the next visible row; an unsaved row is removed outright. One
    ''' row is added after either key, so the sheet keeps room for typing.
    ''' </summary>
    Private Sub sprInsulin_KeyDown(sender As Object, e As KeyEventArgs) Handles sprInsulin.KeyDown
        With sprInsulin.Sheets(0)
            Dim actRow As Integer = .ActiveRowIndex
            If actRow < 0 Then Exit Sub

            Select Case e.KeyCode
                Case Keys.Insert
                    .AddRows(actRow, 1)

                Case Keys.Delete
                    If CInt(Val(.Cells(actRow, .Columns("isAuto").Index).Value)) > 0 Then
                        .Rows(actRow).Visible = False

                        ' Searches only downward; if no visible row follows, the active cell stays
                        ' on the hidden row.
                        For r As Integer = actRow + 1 To .RowCount - 1
                            If .Rows(r).Visible Then
                                .SetActiveCell(r, .ActiveColumnIndex)
                                Exit For
                            End If
                        Next
                    Else
                        .RemoveRows(actRow, 1)
                    End If

                    .RowCount += 1
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Enter in the code column looks the code up. Text starting with "." is a name search, e.g.
    ''' ".abc" opens the code combo filtered to names containing abc. Otherwise Get_ysMyung gives
    ''' the name valid on the DateInput date; an unknown code clears both cells and keeps the cursor
    ''' in place.
    ''' </summary>
    Private Sub sprInsulin_DialogKey(sender As Object, e As FarPoint.Win.Spread.DialogKeyEventArgs) Handles sprInsulin.DialogKey
        If e.KeyCode <> Keys.Enter Then Exit Sub

        With sprInsulin.Sheets(0)
            If .ActiveColumnIndex = .Columns("코드").Index Then
                Dim Ymd As String = Format(DateInput.Value, "yyyyMMdd")

                Dim yscode As String = NumFormat(.Cells(.ActiveRowIndex, .Columns("코드").Index).Value)
                Dim ysMyung As String = Nothing

                If Strings.Left(yscode, 1) = "." Then
                    ysMyung = Mid(yscode, 2)?.Trim()

                    Call ComboSet_InsulinCode(.ActiveRowIndex, ysMyung)

                    Exit Sub
                End If

                ysMyung = Get_ysMyung(yscode, Ymd)
                If ysMyung <> "" Then
                    .Cells(.ActiveRowIndex, .Columns("코드").Index).Value = yscode
                    .Cells(.ActiveRowIndex, .Columns("명칭").Index).Value = ysMyung
                Else
                    .Cells(.ActiveRowIndex, .Columns("코드").Index).Value = ""
                    .Cells(.ActiveRowIndex, .Columns("명칭").Index).Value = ""

                    Exit Sub
                End If
            End If

            NextCell()
        End With
    End Sub

    ''' <summary>
    ''' Returns the jk_kormyung of the latest jk entry for the code dated on or before Ymd, or an
    ''' empty string when none exists.
    ''' </summary>
    Private Function Get_ysMyung(ysCode As String, Ymd As String) As String
        Dim Myung As String = ""
        Dim SQL As String = " SELECT jk_kormyung FROM jk "
        SQL += " WHERE jk_code = '" & SqlText(ysCode) & "' "
        SQL += " AND jk_ymd <= '" & Ymd & "' "
        SQL += " ORDER BY jk_ymd DESC "

        Dim dt As DataTable = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            Myung = Trim(dt.Rows(0).Item("jk_kormyung") & "")
        End If
        dt.Dispose()
        dt = Nothing

        Return Myung
    End Function

    ''' <summary>
    ''' Enter order: moves one column right up to the 메모 column, then to the 시간 column of the next
    ''' row, adding 10 rows when the last row is reached.
    ''' </summary>
    Private Sub NextCell()
        With sprInsulin.Sheets(0)
            If .RowCount = 0 Then Exit Sub
            If .ActiveColumnIndex < .Columns("메모").Index Then
                .SetActiveCell(.ActiveRowIndex, .ActiveColumnIndex + 1)
            Else
                If .ActiveRowIndex + 1 >= .RowCount Then
                    .RowCount += 10
                End If

                .SetActiveCell(.ActiveRowIndex + 1, .Columns("시간").Index)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Circles the row's site, and opens the time or code drop-down for those columns; the time
    ''' combo is not rebuilt when the cell already has one.
    ''' </summary>
    Private Sub sprInsulin_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprInsulin.CellClick
        With sprInsulin.Sheets(0)
            If e.Row < 0 Then Exit Sub

            ' Val turns a blank or non-numeric site into 0, which DrawCircle treats as no site and
            ' only clears the picture.
            Dim Part As String = Val(.Cells(e.Row, .Columns("부위").Index).Value)
            Call DrawCircle(Part)

            Select Case e.Column
                Case .Columns("시간").Index
                    If Not (TypeOf .Cells(e.Row, e.Column).CellType Is GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType) Then
                        Call ComboSet_Time(e.Row)
                    End If

                Case .Columns("코드").Index
                    Call ComboSet_InsulinCode(e.Row)

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Only shows the site of the clicked history row; header clicks are ignored.
    ''' </summary>
    Private Sub sprInsulinHistory_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprInsulinHistory.CellClick
        With sprInsulinHistory.Sheets(0)
            If e.ColumnHeader Or e.Row < 0 Then Exit Sub

            Dim Part As String = Val(.Cells(e.Row, .Columns("부위").Index).Value)
            Call DrawCircle(Part)
        End With
    End Sub

    ''' <summary>
    ''' On a date heading, the user can repeat all records of that date into the edit grid (choice
    ''' 1) or load that date for editing (choice 2). On a record row, the single line is repeated
    ''' after a yes.
    ''' </summary>
    Private Sub sprInsulinHistory_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprInsulinHistory.CellDoubleClick
        If OnlyHistory Then Exit Sub

        With sprInsulinHistory.Sheets(0)
            If e.ColumnHeader Or e.Row < 0 Then Exit Sub
            ' Blank rows have no Tag and are ignored.
            If TypeOf .Cells(e.Row, 0).Tag Is insulinRecord = False Then Exit Sub

            Dim isR As insulinRecord = .Cells(e.Row, 0).Tag
            If isR.Header Then
                Select Case MyMsg("선택된 일자(" + Format(Val(isR.Ymd), "0000-00-00") + ")의 정보를 반복 또는 수정 하시겠습니까?", "반복", "수정", "취소", 1, "예시회사 (주)")
                    Case 1
                        ' Walks down while the Tag date matches the heading; the next heading or a
                        ' different date ends the loop.
                        For LineRow As Integer = e.Row + 1 To .RowCount - 1
                            Dim LineStruct As insulinRecord = .Cells(LineRow, 0).Tag
                            If isR.Ymd <> LineStruct.Ymd Then Exit For
                            Call LineRepeat(LineRow)
                        Next
                        With sprInsulin.Sheets(0)
                            ' Sorts the edit grid by time after bulk copying, since LineRepeat
                            ' appends new times at the bottom.
                            .SortRows(.Columns("시간").Index, True, False)
                        End With
                    Case 2
                        ' Loads the edit grid with the records of the heading's date.
                        Call ListLoad_Now(isR.Ymd)
                End Select
            Else
                If MyMsg("해당 줄을 Repeat 하시겠습니까?", "예", "아니오", "", 1, "예시회사 (주)") = 1 Then
                    Call LineRepeat(e.Row)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies one history record into the edit grid. If a visible row already has the same time,
    ''' its values are overwritten and its isAuto key stays, so saving updates that record.
    ''' Otherwise the record goes into the first row after the last data row with no key, so saving
    ''' inserts a new record. isAuto and the user are never copied.
    ''' </summary>
    Private Sub LineRepeat(Row As Integer)
        With sprInsulinHistory.Sheets(0)
            If TypeOf .Cells(Row, 0).Tag Is insulinRecord = False Then Exit Sub

            Dim isR As insulinRecord = .Cells(Row, 0).Tag

            With sprInsulin.Sheets(0)
                Dim cRow As Integer = Check_TimeOverlap(isR.Time)
                ' With no row at the same time, the record goes just below the last row holding
                ' data.
                If cRow = -1 Then cRow = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1

                .Cells(cRow, .Columns("시간").Index).Value = Strings.Left(isR.Time, 2) + ":" + Mid(isR.Time, 3, 2)
                .Cells(cRow, .Columns("Blood").Index).Value = isR.Blood
                .Cells(cRow, .Columns("Urine").Index).Value = isR.Urine
                .Cells(cRow, .Columns("코드").Index).Value = isR.ysCode
                .Cells(cRow, .Columns("명칭").Index).Value = isR.Myung
                .Cells(cRow, .Columns("용량").Index).Value = isR.Volume
                .Cells(cRow, .Columns("부위").Index).Value = isR.Part
                .Cells(cRow, .Columns("메모").Index).Value = isR.Memo
            End With
        End With
    End Sub
#End Region

#Region "Combo 설정 - 측정시간/조제약명 등"
    ''' <summary>
    ''' Turns the time cell into a drop-down of the preset times from baselist and opens it by
    ''' sending Alt+Down through AutoItX. With no preset times the cell stays plain.
    ''' </summary>
    Private Sub ComboSet_Time(Row As Integer)
        Dim tArr As List(Of String) = Get_ListTime()
        If tArr.Count = 0 Then Exit Sub

        Dim ComboCommand As New GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType
        ComboCommand.ListColumns.Add("시간선택")
        ComboCommand.ListColumns(0).Width = 75
        ComboCommand.DropDown.Width = 75
        ComboCommand.DropDownMaxHeight = 600
        ComboCommand.TextSubItemIndex = 0
        ComboCommand.ValueSubItemIndex = 0

        For i As Integer = 0 To tArr.Count - 1
            ComboCommand.Items.Add(tArr(i))
        Next

        With sprInsulin.Sheets(0)
            .Cells(Row, .Columns("시간").Index).CellType = ComboCommand
            AutoItX.Send("!{Down}", 0)
        End With
    End Sub

    ''' <summary>
    ''' Builds the code drop-down from two groups. First come the patient's active 'R' orders on the
    ''' DateInput date, in dark blue. Then, when both the ys and jk tables exist, come the codes
    ''' with ys_hmcode 0442 or 0491 not stopped by that date, named from the latest jk entry, in
    ''' dark red. A non-empty searchMyung filters both groups by name.
    ''' </summary>
    Private Sub ComboSet_InsulinCode(Row As Integer, Optional searchMyung As String = "")
        Dim Ymd As String = Format(DateInput.Value, "yyyyMMdd")
        Dim SQL As String
        Dim dt As DataTable

        Dim ComboCommand As New GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType
        ' bm puts the group label in the 구분 column of the first item of each group only, so the
        ' label appears once at the start of the group.
        Dim bm As Boolean = True
        ComboCommand.ListColumns.Add("약수가코드")
        ComboCommand.ListColumns.Add("약수가명칭")
        ComboCommand.ListColumns.Add("구분")
        ComboCommand.ListColumns(0).Width = 75
        ComboCommand.ListColumns(1).Width = 250
        ComboCommand.ListColumns(2).Width = 80
        ComboCommand.DropDown.Width = 405
        ComboCommand.DropDownMaxHeight = 600
        ComboCommand.TextSubItemIndex = 0
        ComboCommand.ValueSubItemIndex = 1

        '-환자주사
        SQL = " SELECT or_code, or_myung FROM odr "
        SQL += " WHERE or_saup = '" & SqlText(ijR.Saup) & "'"
        SQL += " AND or_chart = '" & SqlText(ijR.Chart) & "'"
        SQL += " AND or_ymd <= '" & Ymd & "'"
        ' An order is active from or_ymd onward until an or_eymd strictly after Ymd; an empty
        ' or_eymd means no end.
        SQL += " AND (or_eymd = '' OR (or_eymd <> '' AND or_eymd > '" & Ymd & "'))"
        SQL += " AND or_gubun = 'R'"
        SQL += " AND or_code <> '' "
        SQL += " AND or_dc <> '1' "
        If searchMyung <> "" Then SQL += $" AND or_myung LIKE '%{SqlText(searchMyung)}%'"
        SQL += " ORDER BY or_code "
        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            For Each dRow As DataRow In dt.Rows
                Dim odrCode As String = Trim(dRow.Item("or_code") & "")
                Dim odrMyung As String = Trim(dRow.Item("or_myung") & "")
                Dim oKumib As String = IIf(bm, "인슐린정보", "")
                ComboCommand.Items.Add(New GrapeCity.Win.Spread.InputMan.CellType.ListItemInfo(New Object(2) {odrCode, odrMyung, oKumib}))
                ComboCommand.Items(ComboCommand.Items.Count - 1).ForeColor = Color.DarkBlue
                bm = False
            Next
        End If
        dt = Nothing

        bm = True
        '-약수가정보가 설정되어있으면 약수가정보 추가
        If TableManagement.Instance.Exists(WSREC.DBDir, "ys") AndAlso TableManagement.Instance.Exists(WSREC.DBDir, "jk") Then
            SQL = " SELECT ys_code, (SELECT jk_kormyung FROM jk WHERE jk_code = ys_code AND jk_ymd <= '" & Ymd & "' ORDER BY jk_ymd DESC LIMIT 1) jkkormyung FROM ys "
            SQL += " WHERE ys_hmcode IN ('0442', '0491') "
            SQL += " AND (ys_jungji = '' OR (ys_jungji <> '' AND ys_jungji > '" & Ymd & "')) "
            ' HAVING is used because the filter is on the computed jkkormyung alias, which WHERE
            ' cannot reference.
            If searchMyung <> "" Then SQL += $" HAVING jkkormyung LIKE '%{SqlText(searchMyung)}%'"
            SQL += " ORDER BY ys_code "
            dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

            If dt.Rows.Count > 0 Then
                For Each dRow As DataRow In dt.Rows
                    Dim ysCode As String = Trim(dRow.Item("ys_code") & "")
                    Dim ysMyung As String = Trim(dRow.Item("jkkormyung") & "")
                    Dim ysKumib As String = IIf(bm, "약수가정보", "")
                    ComboCommand.Items.Add(New GrapeCity.Win.Spread.InputMan.CellType.ListItemInfo(New Object(2) {ysCode, ysMyung, ysKumib}))
                    ComboCommand.Items(ComboCommand.Items.Count - 1).ForeColor = Color.DarkRed
                    bm = False
                Next
            End If
        End If

        With sprInsulin.Sheets(0)
            .Cells(Row, .Columns("코드").Index).CellType = ComboCommand
        End With
        ' Alt+Down opens the new combo at once, so the user picks without a second click.
        AutoItX.Send("!{Down}", 0)
    End Sub

#End Region

#Region "시간등록"
    ''' <summary>
    ''' Reloads both grids when the user picks another date; skipped while FormLoadChk is False.
    ''' </summary>
    Private Sub dtiYmd_ValueChanged(sender As Object, e As EventArgs) Handles DateInput.ValueChanged
        If FormLoadChk = False Then Exit Sub

        Dim Ymd As String = Format(DateInput.Value, "yyyyMMdd")
        Call ListLoad_Now(Ymd)
        Call ListLoad_History(Ymd)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Call ListLoad()
    End Sub

    Private Sub btnTime_Click(sender As Object, e As EventArgs) Handles btnTime.Click
        If pnlTime.Visible = True Then
            pnlTime.Visible = False
        Else
            Call TimeLoad()
            pnlTime.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Preset times live in baselist under bl_gubun '12' as HHmm strings.
    ''' </summary>
    Private Sub btnTimeSave_Click(sender As Object, e As EventArgs) Handles btnTimeSave.Click
        Call Transaction(DbConnection, AddressOf TimeSave)
    End Sub

    ''' <summary>
    ''' Stores the time in dtiTime as a preset with the colon removed, e.g. 09:30 becomes 0930. Text
    ''' that is not a valid time does nothing.
    ''' </summary>
    Private Sub TimeSave()
        Dim Time As String = dtiTime.Text
        If Not IsDate(Time) Then Exit Sub

        Time = Replace(Time, ":", "")

        Dim SQL As String = " REPLACE INTO baselist( "
        SQL += " bl_gubun, bl_code "
        SQL += " ) VALUES ( "
        SQL += " '12', '" & Time & "' "
        SQL += " ) "
        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
        Call Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")

        Call TimeLoad()
    End Sub

    Private Sub btnTimeDelete_Click(sender As Object, e As EventArgs) Handles btnTimeDelete.Click
        Call Transaction(DbConnection, AddressOf TimeDelete)
    End Sub

    ''' <summary>
    ''' Removes the preset equal to dtiTime's time; a missing preset only yields the message.
    ''' </summary>
    Private Sub TimeDelete()
        Dim Time As String = dtiTime.Text
        If Not IsDate(Time) Then Exit Sub

        Time = Replace(Time, ":", "")
        Dim SQL As String = " DELETE FROM baselist "
        SQL += " WHERE bl_gubun = '12' "
        SQL += " AND bl_code = '" & Time & "' "
        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
        Call Msg("삭제되었습니다", MessageBoxButtons.OK, 1, "")

        Call TimeLoad()
    End Sub

    Private Sub TimeLoad()
        Dim tArr As List(Of String) = Get_ListTime()
        lbTime.Items.Clear()
        For i As Integer = 0 To tArr.Count - 1
            lbTime.Items.Add(tArr(i))
        Next
    End Sub

    ''' <summary>
    ''' Reads the presets in bl_code order and turns each into HH:mm with the mask "00:00", e.g. 930
    ''' and 0930 both become 09:30.
    ''' </summary>
    Private Function Get_ListTime() As List(Of String)
        Dim tArr As New List(Of String)
        Dim SQL As String = " SELECT bl_code FROM baselist "
        SQL += " WHERE bl_gubun = '12' "
        SQL += " ORDER BY bl_code "
        Dim dt As DataTable = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            For Each dRow As DataRow In dt.Rows
                Dim Time As String = Trim(dRow.Item("bl_code") & "")
                Time = Format(Val(Time), "00:00")
                tArr.Add(Time)
            Next
        End If
        dt = Nothing

        Return tArr
    End Function

    Private Sub lbTime_ItemClick(sender As Object, e As EventArgs) Handles lbTime.ItemClick
        If lbTime.SelectedIndex > -1 Then
            ' Puts the clicked preset into dtiTime on today's date, ready for save or delete.
            dtiTime.Value = CDate(Format(DateTime.Now, "yyyy-MM-dd") + " " + lbTime.SelectedItem.ToString())
        End If
    End Sub

    Private Sub btnTimeClose_Click(sender As Object, e As EventArgs) Handles btnTimeClose.Click
        pnlTime.Visible = False
    End Sub
#End Region

#Region "인슐린주사부위"
    Private Sub picInsulin_MouseUp(sender As Object, e As MouseEventArgs) Handles picInsulin.MouseUp
        Call NumChecking(New Point(e.X, e.Y))
    End Sub

    ''' <summary>
    ''' Pixel points on picInsulin for sites 1 to 36. Index 0 is a filler, so site numbers index the
    ''' array directly, and every loop over it starts at 1.
    ''' </summary>
    Private Function Get_NumArr() As Point()
        Dim NumArr() As Point = New Point() { _
        New Point(0, 0), _
        New Point(70, 111), _
        New Point(131, 262), _
        New Point(118, 404), _
        New Point(251, 405), _
        New Point(241, 262), _
        New Point(303, 110), _
        New Point(61, 138), _
        New Point(132, 292), _
        New Point(120, 434), _
        New Point(251, 434), _
        New Point(241, 290), _
        New Point(309, 140), _
        New Point(58, 164), _
        New Point(162, 263), _
        New Point(122, 463), _
        New Point(253, 463), _
        New Point(211, 262), _
        New Point(313, 164), _
        New Point(55, 193), _
        New Point(162, 291), _
        New Point(120, 491), _
        New Point(253, 491), _
        New Point(212, 293), _
        New Point(320, 190), _
        New Point(34, 108), _
        New Point(149, 403), _
        New Point(222, 405), _
        New Point(340, 110), _
        New Point(27, 138), _
        New Point(150, 433), _
        New Point(222, 434), _
        New Point(345, 138), _
        New Point(22, 165), _
        New Point(147, 462), _
        New Point(220, 461), _
        New Point(349, 163)}

        Return NumArr
    End Function

    ''' <summary>
    ''' Picks the site nearest the click by city-block distance, |dx| + |dy|, among points 1 to 36,
    ''' and writes it into the active row. Only points closer than 50 count: a click at (75,115) is
    ''' 9 from point 1 at (70,111) and selects site 1, while a click 50 or more from every point
    ''' clears the cell.
    ''' </summary>
    Private Sub NumChecking(mPoint As Point)
        Dim NumArr() As Point = Get_NumArr()

        Dim GapMin As Integer = 50
        Dim GapNum As Integer
        Dim GapIndex As Integer = 0
        For i As Integer = 1 To UBound(NumArr)
            GapNum = Math.Abs(mPoint.X - NumArr(i).X) + Math.Abs(mPoint.Y - NumArr(i).Y)
            If GapMin > GapNum Then
                GapMin = GapNum
                GapIndex = i
            End If
        Next

        With sprInsulin.Sheets(0)
            Dim Row As Integer = .ActiveRowIndex
            ' Without an active row the click changes nothing.
            If Row < 0 Then Exit Sub

            .Cells(Row, .Columns("부위").Index).Value = IIf(GapIndex > 0, GapIndex, "")

            Call DrawCircle(GapIndex.ToString)
        End With
    End Sub

    ''' <summary>
    ''' Clears picInsulin and draws a 40 by 40 blue ring, 7 pixels wide, centred on the site's
    ''' point. A site outside 1 to 36 only clears the picture. The ring is drawn straight onto the
    ''' control, so the next Refresh removes it.
    ''' </summary>
    Private Sub DrawCircle(Part As String)
        picInsulin.Refresh()
        Using g As Graphics = picInsulin.CreateGraphics, p As New Pen(Brushes.Blue, 7)

        Dim NumArr() As Point = Get_NumArr()

        ' The check runs after Refresh, so an invalid site still erases the previous ring.
        If Val(Part) <= 0 OrElse Val(Part) > UBound(NumArr) Then Exit Sub

        Dim mPoint As Point = NumArr(CInt(Val(Part)))
        Dim Width As Integer = 40
        Dim Height As Integer = 40
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.DrawEllipse(p, mPoint.X - (Width \ 2), mPoint.Y - (Height \ 2), Width, Height)
        End Using
    End Sub

    ''' <summary>
    ''' While the user types, the site ring follows the 부위 cell, and a 용량 text that does not parse
    ''' as a Double is cleared.
    ''' </summary>
    Private Sub sprInsulin_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInsulin.EditChange
        With sprInsulin.Sheets(0)
            If e.Column = .Columns("부위").Index Then
                Call DrawCircle(Val(.Cells(e.Row, e.Column).Value).ToString)
            End If
            Dim bVolume As Double
            If Not Double.TryParse(CellX(sprInsulin.Sheets(0), e.Row, "용량").Text, bVolume) Then
                CellX(sprInsulin.Sheets(0), e.Row, "용량").Text = String.Empty
            End If

        End With
    End Sub
#End Region

#Region "측정시간 중복체크"
    ''' <summary>
    ''' Returns the first visible row other than tRow whose time equals tTime once colons and blanks
    ''' are removed. Returns -1 when nothing matches or tTime is blank. For example, 09:30 matches a
    ''' row holding 0930.
    ''' </summary>
    Private Function Check_TimeOverlap(tTime As String, Optional tRow As Integer = -1) As Integer
        Dim ovRow As Integer = -1
        Dim tmpTime As String

        tTime = Trim(Replace(tTime, ":", ""))
        If tTime = "" Then Return ovRow

        With sprInsulin.Sheets(0)
            For i As Integer = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                ' Hidden rows are deleted entries, so their times do not count as duplicates.
                If tRow = i Or .Rows(i).Visible = False Then Continue For

                tmpTime = .Cells(i, .Columns("시간").Index).Value
                tmpTime = Replace(Trim(tmpTime), ":", "")

                If tmpTime = tTime Then
                    ovRow = i
                    Exit For
                End If
            Next
        End With

        Return ovRow
    End Function

    ''' <summary>
    ''' Asks whether to keep a time that duplicates another row, naming that row one-based. On No it
    ''' clears this row's time and returns False; otherwise it returns True.
    ''' </summary>
    Private Function OverlapCheck(Row As Integer) As Boolean
        With sprInsulin.Sheets(0)
            Dim Time As String = Trim(Replace(.Cells(Row, .Columns("시간").Index).Value, ":", ""))
            Dim oVRow As Integer = Check_TimeOverlap(Time, Row)

            If oVRow > -1 Then
                If Msg((oVRow + 1).ToString & "번째 줄의 시간과 중복됩니다. 계속 진행하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                    .Cells(Row, .Columns("시간").Index).Value = ""
                    Return False
                End If
            End If

            Return True
        End With
    End Function
#End Region

End Class
