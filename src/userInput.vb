' Provides a per-patient, per-day data-entry screen: an input grid for the chosen date's records
' and a read-only history grid of earlier records, both with thirty configurable value columns
' var1 to var30. DataLoad sets the user, chart and date, then HeaderTextDisplay labels and sizes
' the value columns and ListLoad fills both grids through inputViewModel. Each loaded row keeps
' its inputModel in the Tag of its first cell, and Save compares rows against those tags to decide
' whether to write, delete or skip them. Deleting a stored row only hides it until Save runs.
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports cspVarSetup
Imports FarPoint.Win.Spread

Public Class userInput
    ''' <summary>
    ''' User record; its Part controls the setting button and its ID is passed with every save and
    ''' delete.
    ''' </summary>
    Private mUsrR As clsVarSetup.userRecord
    Private ReadOnly Gubun As String
    Public Sub New(Gubun As String)

        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        SpreadSetCursor(Me)
        Me.mUsrR = mUsrR
        Me.Gubun = Gubun

        Me.SuspendLayout()
        Dim sv As SheetView


        ' The history grid gets a copy of the input sheet, so both grids have the same named
        ' columns that the shared header and display routines look up.
        sv = sprInput.Sheets(0).Clone
        sprHis.Sheets.RemoveAt(0)
        sprHis.Sheets.Add(sv)

        ' All history columns are locked, so history rows reach the input grid only through a
        ' double-click.
        sprHis.Sheets(0).Columns(0, sprHis.Sheets(0).ColumnCount - 1).Locked = True
        Me.ResumeLayout()

        inVM = New inputViewModel(Gubun)
    End Sub
    Dim Chart As String
    ''' <summary>
    ''' False while DataLoad is setting the date, so dtiYmd_ValueChanged does not reload before the
    ''' chart and headers are set.
    ''' </summary>
    Dim LoadChk As Boolean
    Dim inVM As inputViewModel

    ''' <summary>
    ''' Date as yyyyMMdd text taken from the date picker; the setter parses the text with getDate,
    ''' using Date.MinValue as the fallback.
    ''' </summary>
    Private Property Ymd As String
        Get
            Return dtiYmd.Value.ToString("yyyyMMdd")
        End Get
        Set(value As String)
            dtiYmd.Value = getDate(value, Date.MinValue)
        End Set
    End Property

    Public Sub DataLoad(mUsrR As clsVarSetup.userRecord, Chart As String, Ymd As String)
        ' Makes sure the input and inputlog tables exist before any query runs.
        TableCreate(DbConnection, New List(Of clsVarSetup.CreateTableRecord) From {
            New clsVarSetup.CreateTableRecord(WSREC.DBDir, "input", ""),
            New clsVarSetup.CreateTableRecord(WSREC.DBDir, "inputlog", "")
        })

        LoadChk = False
        Me.mUsrR = mUsrR
        ' Only users whose Part is "9" can open the column setting dialog.
        btnSetting.Visible = mUsrR.Part = "9"

        Me.Chart = Chart
        Me.Ymd = Ymd
        HeaderTextDisplay()
        ListLoad()
        LoadChk = True

    End Sub

    ''' <summary>
    ''' Only the first row shows the date, formatted with dashes, and every other date cell is
    ''' emptied, so this is re-run whenever an insert, delete or move changes which row is first.
    ''' </summary>
    Private Sub inputDayClear()
        With sprInput.Sheets(0)
            Dim Col As Integer = .Columns("일자").Index

            If .RowCount > 0 Then
                .Cells(0, Col, .RowCount - 1, Col).Value = Nothing
                .Cells(0, Col).Value = sFormat(Ymd, "0000-00-00")
            End If
        End With
    End Sub

    Private Sub InputClear()
        ' Dropping to zero first discards old rows and their tags, then five blank rows are
        ' provided for entry.
        sprInput.Sheets(0).RowCount = 0
        sprInput.Sheets(0).RowCount = 5
        inputDayClear()
    End Sub

    Private Sub HisClear()
        sprHis.Sheets(0).RowCount = 0
    End Sub

    Private Sub HeaderTextDisplay()
        ' Header record "1" holds the caption for each value column and record "2" holds its width
        ' as text.
        Dim inR1 As inputModel = inVM.GetHeaderModel("1")
        Dim inR2 As inputModel = inVM.GetHeaderModel("2")

        Dim sprs As FpSpread() = {sprInput, sprHis}

        HeaderClear(sprs)
        HeaderDisplay(sprs, inR1, inR2)
    End Sub

    ''' <summary>
    ''' Blanks and hides every column between var1 and var30, so after HeaderDisplay only the
    ''' captioned columns are visible.
    ''' </summary>
    Public Shared Sub HeaderClear(sprs As FpSpread())
        For Each spread As FpSpread In sprs
            With spread.Sheets(0)
                For i As Integer = .Columns("var1").Index To .Columns("var30").Index

                    .ColumnHeader.Cells(0, i).Value = ""
                    .Columns(i).Visible = False
                Next

            End With
        Next
    End Sub

    Public Shared Sub HeaderDisplay(sprs As FpSpread(), inR1 As inputModel, inR2 As inputModel)
        ' When no header record exists, nothing is shown and every value column stays hidden.
        If inR1.Auto > 0 Then
            For Each spread As FpSpread In sprs
                With spread
                    .SuspendLayout()

                    With .Sheets(0)
                        For i As Integer = 1 To 30
                            Dim value As String = inR1.var(i - 1)
                            ' Val turns the width text into a number; empty or non-numeric text
                            ' gives 0, which falls back to 50, e.g. "" gives 50 and "80" gives 80.
                            Dim width As Integer = Val(inR2.var(i - 1))
                            Dim Col As Integer = .Columns($"var{i}").Index

                            .ColumnHeader.Cells(0, Col).Value = value
                            .Columns(Col).Visible = value <> ""
                            .Columns(Col).Width = If(width = 0, 50, width)
                        Next
                    End With

                    .ResumeLayout()
                End With
            Next
        End If
    End Sub

    Private Sub btnSetting_Click(sender As Object, e As EventArgs) Handles btnSetting.Click
        Dim fInputSetting As frmInputSetting = New frmInputSetting(Gubun, mUsrR)

        ' The dialog is modal, so headers and lists are reloaded only after it closes.
        fInputSetting.ShowDialog()

        HeaderTextDisplay()
        ListLoad()
    End Sub

    Private Sub ListLoad()
        DayListLoad()
        HistoryLoad()
    End Sub

    Private Sub DayListLoad()
        Dim sv As SheetView = sprInput.Sheets(0)

        InputClear()

        Dim inRs As List(Of inputModel) = inVM.GetBodyModels(Chart, Ymd, "")

        If inRs.Count > 0 Then
            Dim idx As Integer = -1

            With sv
                ' Rows are added on top of the five blank ones, e.g. 3 records give 8 rows, with
                ' the records in rows 0 to 2 and five free rows below.
                .RowCount += inRs.Count

                For Each inR As inputModel In inRs
                    idx += 1

                    ' Save, ValueExists and the Delete key read this tag back to tell stored rows
                    ' from new ones.
                    sv.Cells(idx, 0).Tag = inR
                    sv.Cells(idx, .Columns("시간").Index).Value = sFormat(inR.Time, "00:00")
                    VarsAdd(idx, inR.var)
                Next
            End With
        End If

        sv = Nothing
    End Sub

    ''' <summary>
    ''' Writes thirty values into an input row, so vars must hold at least thirty items. Row -1
    ''' means append: the row after the last row holding data is used and the grid grows by one,
    ''' e.g. with data in rows 0 to 2 of 8 rows, row 3 is written and the grid grows to 9.
    ''' </summary>
    Private Sub VarsAdd(Row As Integer, vars As String())
        Dim sv As SheetView = sprInput.Sheets(0)

        If Row = -1 Then
            Row = sv.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            sv.RowCount += 1
        End If

        For i As Integer = 1 To 30
            Dim value As String = vars(i - 1)
            Dim Col As Integer = sv.Columns($"var{i}").Index

            sv.Cells(Row, Col).Value = value
        Next

        sv = Nothing
    End Sub

    Private Sub HistoryLoad()
        HisClear()

        ' GetYmds is asked for 30 dates; the earliest one returned becomes the lower bound of the
        ' history query and the current date becomes the upper bound.
        Dim dayList As List(Of String) = inVM.GetYmds(Chart, Ymd, 30)
        Dim inRs As List(Of inputModel) = inVM.GetBodyModels(Chart, dayList.Min, Ymd)

        HistoryDisplayToSpread(sprHis.Sheets(0), inRs)
    End Sub

    ''' <summary>
    ''' Appends records below any existing rows. The date appears only where it changes, and the
    ''' time only where it differs from the row above on the same date: for (D1 09:00), (D1 09:00),
    ''' (D2 09:00), only the first and third rows show a date and time, because preTime is reset at
    ''' each new date.
    ''' </summary>
    Public Shared Sub HistoryDisplayToSpread(sv As SheetView, inRs As List(Of inputModel))
        If inRs.Count = 0 Then Exit Sub

        With sv
            Dim Row = sv.RowCount - 1
            Dim preYmd As String = ""
            Dim preTime As String = ""

            .RowCount += inRs.Count

            For Each inR As inputModel In inRs
                Row += 1

                sv.Cells(Row, 0).Tag = inR

                If preYmd <> inR.Ymd Then
                    sv.Cells(Row, .Columns("일자").Index).Value = sFormat(inR.Ymd, "0000-00-00")
                    preTime = ""
                End If

                If preTime <> inR.Time Then
                    sv.Cells(Row, .Columns("시간").Index).Value = sFormat(inR.Time, "00:00")
                End If

                preYmd = inR.Ymd
                preTime = inR.Time

                For j As Integer = 1 To 30
                    sv.Cells(Row, .Columns($"var{j}").Index).Value = inR.var(j - 1)
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Without ChangedExists, returns true when any trimmed value cell in the row is non-blank.
    ''' With it, returns true only for a stored row whose values or position differ from its tag,
    ''' and false for a row with no stored record.
    ''' </summary>
    Private Function ValueExists(Row As Integer, Optional ChangedExists As Boolean = False) As Boolean
        With sprInput.Sheets(0)
            For j As Integer = 1 To 30
                Dim value As String = Trim(.Cells(Row, .Columns($"var{j}").Index).Value)

                If ChangedExists Then
                    Dim inRDb As inputModel = GetInputModelFromRow(Row)
                    Dim Dup As Integer = GetDupFromRow(Row)

                    If inRDb.Auto = 0 Then Return False
                    If value <> inRDb.var(j - 1) Then Return True
                    If Dup <> inRDb.Dup Then Return True

                ElseIf value <> "" Then
                    Return True
                End If
            Next
        End With

        Return False
    End Function

    ''' <summary>
    ''' Counts filled rows from the top down to and including findRow, which gives the row's 1-based
    ''' position among filled rows: with row 0 empty and rows 1 and 2 filled, row 2 gets 2.
    ''' </summary>
    Public Function GetDupFromRow(findRow As Integer) As Integer

        Dim Dup As Integer = 0

        With sprInput.Sheets(0)
            For i As Integer = 0 To .RowCount - 1
                If ValueExists(i) Then
                    Dup += 1
                End If

                If i = findRow Then
                    Exit For
                End If
            Next
        End With

        Return Dup
    End Function

    Private Function Save() As Boolean
        If Chart = "" Then
            Msg("환자를 먼저 선택하세요.", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        With sprInput.Sheets(0)
            Dim inRs As New List(Of inputModel)
            ' Numbers filled rows in grid order, so moving rows changes Dup and causes stored rows
            ' to be written again.
            Dim Dup As Integer = 0

            For i As Integer = 0 To .RowCount - 1
                Dim inR As inputModel = GetInputModelFromRow(i)

                ' A hidden stored row was removed with the Delete key and is marked for deletion.
                If .Rows(i).Visible = False AndAlso inR.Auto > 0 Then
                    inR.DC = "1"
                Else
                    inR.Chart = Chart
                    inR.Ymd = Ymd
                    inR.Header = "0"

                    ' A stored row that was emptied is deleted, while an empty new row is ignored.
                    If ValueExists(i) = False Then
                        If inR.Auto > 0 Then
                            inR.DC = "1"
                        Else
                            Continue For
                        End If

                    Else
                        Dup += 1

                        ' An empty time cell converts to the default Date, which equals Nothing,
                        ' so the current time is used instead.
                        Dim time As Date = .Cells(i, .Columns("시간").Index).Value

                        If time = Nothing Then time = Date.Now

                        ' A stored row is skipped when its values, position and time to the minute
                        ' all match its tag, so only changed rows are written.
                        If inR.Auto > 0 AndAlso ValueExists(i, True) = False AndAlso time.ToString("HHmm") = inR.Time Then Continue For

                        inR.Time = time.ToString("HHmm")

                        For j As Integer = 1 To 30
                            Dim value As String = Trim(.Cells(i, .Columns($"var{j}").Index).Value)

                            inR.var(j - 1) = value
                        Next
                    End If
                End If

                inR.Dup = Dup
                inRs.Add(inR)
            Next

            ' When nothing needs writing, False is returned, so the caller shows no message and
            ' does not reload.
            If inRs.Count = 0 Then Return False

            ' Writes happen only after every row is checked: marked rows are deleted by record
            ' number and all others go through inVM.Save.
            For Each inR As inputModel In inRs
                If inR.DC = "1" Then
                    inVM.Delete(inR.Auto, mUsrR.ID)
                Else
                    inVM.Save(inR, mUsrR.ID)
                End If
            Next
        End With

        Return True

    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Save() Then
            Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")
            ListLoad()
        End If
    End Sub

    Private Sub sprInput_EditModeOff(sender As Object, e As EventArgs) Handles sprInput.EditModeOff
        With sprInput.Sheets(0)
            Dim Row As Integer = .ActiveRowIndex
            Dim Time As Date = .Cells(Row, .Columns("시간").Index).Value

            ' Stamps the current time once a row holds a value and has no time yet, so a time
            ' already entered is never overwritten.
            If ValueExists(Row) AndAlso Time = Nothing Then
                .Cells(Row, .Columns("시간").Index).Value = Date.Now
            End If
        End With
    End Sub

    Private Sub dtiYmd_ValueChanged(sender As Object, e As EventArgs) Handles dtiYmd.ValueChanged
        If LoadChk Then
            ListLoad()
        End If
    End Sub

    Private Sub sprInput_KeyDown(sender As Object, e As KeyEventArgs) Handles sprInput.KeyDown
        With sprInput.Sheets(0)
            Dim myRow As Integer = .ActiveRowIndex

            Select Case e.KeyCode
                Case Keys.Insert
                    ' Inserts a blank row above the active row, or at the top when no row is
                    ' active.
                    .AddRows(If(myRow < 0, 0, myRow), 1)
                    inputDayClear()
                Case Keys.Delete
                    Dim inR As inputModel = GetInputModelFromRow(myRow)

                    ' Moves the active cell to the first visible row below startRow; if there is
                    ' none, the active cell does not move.
                    Dim getNextVisibleRowAr = New Action(Of Integer)(Sub(startRow)
                                                                         Dim sRow As Integer = startRow + 1

                                                                         For i As Integer = sRow To .RowCount - 1
                                                                             If .Rows(i).Visible Then
                                                                                 .SetActiveCell(i, .ActiveColumnIndex)
                                                                                 Exit For
                                                                             End If
                                                                         Next
                                                                     End Sub)

                    ' Stored rows are only hidden so that Save can delete them, while unsaved rows
                    ' are removed at once; either way, one blank row is then added at the end.
                    If inR.Auto > 0 Then
                        .Rows(myRow).Visible = False
                        getNextVisibleRowAr(myRow)
                    Else
                        .RemoveRows(myRow, 1)
                    End If

                    .RowCount += 1
                    inputDayClear()

                Case Keys.Up, Keys.Down
                    If e.Shift AndAlso e.Alt Then
                        ' Shift+Alt+Up or Shift+Alt+Down moves the active row, which can change
                        ' the first row, so the date is re-placed.
                        SpreadRow_UPandDown(sprInput.ActiveSheet, e.KeyCode = Keys.Up)

                        inputDayClear()
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Returns the row's tagged model, or a new model when the first cell holds none; callers test
    ''' its Auto to tell stored rows from unsaved ones.
    ''' </summary>
    Private Function GetInputModelFromRow(Row As Integer, Optional spread As FpSpread = Nothing) As inputModel
        If spread Is Nothing Then spread = sprInput

        With spread.Sheets(0)
            Dim oTag As Object = .Cells(Row, 0).Tag

            If TypeOf .Cells(Row, 0).Tag Is inputModel Then
                Return oTag
            End If
        End With
        Return New inputModel(Nothing)
    End Function

    Private Sub sprHis_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprHis.CellDoubleClick
        ' Double-clicking the corner cell, where both header flags are set, opens the history list
        ' window without blocking this form.
        If e.ColumnHeader AndAlso e.RowHeader Then
            Dim f = New frmInputHistory(Gubun, Chart, Ymd) With {.TitleText = "안검사 과거력 리스트"}
            f.Show()
            Exit Sub
        End If

        With sprHis.Sheets(0)

            If e.ColumnHeader = False Then
                If .RowCount = 0 Then Exit Sub

                Dim inR As inputModel = GetInputModelFromRow(e.Row, sprHis)

                ' Copies the history row's values into the next free input row; its time is not
                ' copied, so Save stamps the current time.
                VarsAdd(-1, inR.var)
            End If
        End With
    End Sub

End Class
