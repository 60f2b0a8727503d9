Imports FarPoint.Win.Spread
Imports GrapeCity.Win.Spread.InputMan.CellType
Imports cspControls
Imports cspModCommon
Imports cspModComSpread
Imports cspVarSetup
Imports cspCalculateStructure.clsCalculateStructure

Public Class frmFoods
    ''' <summary>
    ''' One sheet row's food state for a single slot, stored in the Tag of column 0 of that row. The
    ''' plain fields hold what is being edited. The prev* fields hold a snapshot of what was loaded,
    ''' which btnSave_Click compares against and 식이취소_Click writes back. Changed, prevChange and
    ''' reInsert are filled only while saving.
    ''' </summary>
    Private Structure blRecord
        Public Auto As Integer
        Public prevChk As String
        Public Chk As String

        Public Gubun As String
        Public Name As String
        Public bGubun As String
        Public bName As String
        Public Calory As String
        Public inUser As String
        Public Memo As String
        Public Cancel As String
        Public caUser As String
        Public Changed As String

        Public prevGubun As String
        Public prevName As String
        Public prevBGubun As String
        Public prevBName As String
        Public prevCalory As String
        Public prevMemo As String
        Public prevChange As String
        Public reInsert As Boolean

        Public reIn As String

        ''' <summary>
        ''' VB structures cannot declare a parameterless Sub New, so this dummy Boolean lets callers
        ''' start Chk and prevChk at "0" instead of Nothing. Every other field keeps its default.
        ''' </summary>
        Public Sub New(Base As Boolean)
            Chk = "0"
            prevChk = "0"
        End Sub
    End Structure

    ''' <summary>
    ''' Column-name prefixes for the four slots. Index i ties sheet row i to the bl_&lt;letter&gt;_
    ''' columns of besiklist, so the order here must match the sheet rows and the b/l/d/k order used
    ''' in btnSave_Click.
    ''' </summary>
    Private _bArr() As String = {"b", "l", "d", "k"}

    ''' <summary>
    ''' Used late-bound: JR, IT, mUsrR, Hanbang, JINSU and Schedule are resolved at run time, so a
    ''' missing member fails only when the code runs.
    ''' </summary>
    Public Public_Main As Object

    ''' <summary>
    ''' SpreadSetCursor runs after InitializeComponent because it works on controls, such as
    ''' sprFood, that the designer call creates.
    ''' </summary>
    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        modComSpread.SpreadSetCursor(Me)
    End Sub

    ''' <summary>
    ''' Maps each trimmed Tag text to its index, over columns when Gubun is 0 and over rows when
    ''' Gubun is 1; any other Gubun returns an empty dictionary. Callers look cells up by these tag
    ''' names, so the designer can reorder columns without changing code. Repeated tags, including
    ''' untagged entries that trim to the same key, keep the first index.
    ''' </summary>
    Private Function Get_SpreadHeaderTagIndex(ByVal Spread As FpSpread, ByVal nSheet As Integer, Gubun As Integer) As Dictionary(Of String, Integer)
        Get_SpreadHeaderTagIndex = New Dictionary(Of String, Integer)
        Dim ws As SheetView = Spread.Sheets(nSheet)
        Dim sKey As String
        Select Case Gubun
            Case 0
                'Column Header임.
                For i As Integer = 0 To ws.ColumnCount - 1
                    sKey = Trim(ws.Columns(i).Tag)
                    Dim nIndex As Integer = i
                    ' Checking first avoids the ArgumentException that Dictionary.Add throws on a
                    ' repeated key.
                    If Get_SpreadHeaderTagIndex.Keys.Contains(sKey) = False Then Get_SpreadHeaderTagIndex.Add(sKey, nIndex)
                Next
            Case 1
                'RowHeader임.
                For i As Integer = 0 To ws.RowCount - 1
                    sKey = Trim(ws.Rows(i).Tag)
                    Dim nIndex As Integer = i
                    If Get_SpreadHeaderTagIndex.Keys.Contains(sKey) = False Then Get_SpreadHeaderTagIndex.Add(sKey, nIndex)
                Next
        End Select
        ws = Nothing
    End Function

    ''' <summary>
    ''' Loads the sheet only when a chart is selected; with a blank chart the sheet is left as it
    ''' was.
    ''' </summary>
    Public Sub Environment_Setting()
        If Trim(Public_Main.JR.Chart) <> "" Then
            Call FoodLoad()
        End If
    End Sub

    ''' <summary>
    ''' ClearRange with dataOnly False wipes values and formatting, which resets the colors and
    ''' locks from the last load. A fresh record is then put in each row's Tag so GetBlByRow and
    ''' btnSave_Click always find a blRecord.
    ''' </summary>
    Public Sub FoodClear()
        Dim ws As SheetView = sprFood.Sheets(0)

        ws.ClearRange(0, 0, ws.RowCount, ws.ColumnCount, False)
        For i As Integer = 0 To ws.RowCount - 1
            ws.Cells(i, 0).Tag = New blRecord(True)
        Next
        ws = Nothing
    End Sub

    ''' <summary>
    ''' Clears the sheet, then fills the four slot records from this date's besiklist row. If there
    ''' is no such row, it fills them from the latest earlier row through prevEatSeek. Each record
    ''' is written into its row's Tag and cells, and the colors and locks are set from its flags.
    ''' </summary>
    Public Sub FoodLoad()
        Dim Sql As String, DR As DataRow, dt As DataTable

        ' Four elements, indexes 0 to 3, matching _bArr and sheet rows 0 to 3.
        Dim blR(3) As blRecord

        Dim JR As jrRecord = Public_Main.JR
        Dim IT As ittRecord = Public_Main.IT
        Dim usrR As cspVarSetup.clsVarSetup.userRecord = Public_Main.mUsrR

        Dim Bk As New cspModCommon.BesikCodeData.Display(JR.Ymd)

        Call FoodClear()
        For I As Integer = 0 To UBound(blR, 1)
            blR(I) = New blRecord(True)
        Next

        Dim hTagIndex As Dictionary(Of String, Integer) = Get_SpreadHeaderTagIndex(sprFood, 0, 0)
        ' Without column tags no cell can be addressed, so the sheet stays cleared with fresh
        ' records.
        If hTagIndex.Count = 0 Then Exit Sub

        Sql = " SELECT * FROM besiklist "
        Sql += " WHERE bl_saup = '" & modCommon.SqlStr(JR.Saup) & "' "
        Sql += " AND bl_chart = '" & modCommon.SqlStr(JR.Chart) & "' "
        Sql += " AND bl_ymd = '" & modCommon.SqlStr(JR.Ymd) & "' "
        dt = My_SELECT(DbConnection, Sql, WSREC.DBDir)
        ' No row yet for this date: the records stay at Auto 0, so a later save inserts rather
        ' than updates.
        If dt.Rows.Count = 0 Then
            Call prevEatSeek(JR.Saup, JR.Chart, JR.Ymd, blR, IT.Ibymd)
        Else
            DR = dt.Rows(0)
            ' The same table key is copied into all four records, so any row's record can identify
            ' the row to update or cancel.
            Dim Auto As Double = DR("bl_auto")
            For I As Integer = 0 To UBound(blR, 1)
                With blR(I)
                    .Auto = Auto
                    ' Column names are built from the prefix; for I = 2 this reads bl_d_chk.
                    ' Appending "" turns a DBNull into an empty string before Trim.
                    .Chk = Trim(DR("bl_" & _bArr(I) & "_chk") & "")
                    .Gubun = Trim(DR("bl_" & _bArr(I) & "_gubun") & "")
                    .Name = Trim(DR("bl_" & _bArr(I) & "_name") & "")
                    .bGubun = Trim(DR("bl_" & _bArr(I) & "_bgubun") & "")
                    .bName = Trim(DR("bl_" & _bArr(I) & "_bname") & "")
                    .Calory = Trim(DR("bl_" & _bArr(I) & "_calory") & "")
                    .inUser = Trim(DR("bl_" & _bArr(I) & "_inuser") & "")
                    .Memo = Trim(DR("bl_" & _bArr(I) & "_memo") & "")
                    .Cancel = Trim(DR("bl_" & _bArr(I) & "_cancel") & "")
                    .reIn = Trim(DR("bl_" & _bArr(I) & "_rein") & "")

                    ' Snapshot of the stored values. btnSave_Click marks a slot Changed when a
                    ' current value differs from it, and 식이취소_Click writes these values back.
                    .prevGubun = .Gubun
                    .prevName = .Name
                    .prevBGubun = .bGubun
                    .prevBName = .bName
                    .prevCalory = .Calory
                    .prevMemo = .Memo

                    ' A cancelled slot shows no user. On save an empty inUser is then filled with
                    ' the saving user's ID.
                    If Trim(.Cancel) = "1" Then
                        .inUser = ""
                    End If
                End With
            Next
            dt = Nothing
        End If

        Dim ws As SheetView = sprFood.Sheets(0)

        For I As Integer = 0 To UBound(blR, 1)
            With ws
                ' blRecord is a structure, so the Tag holds a boxed copy. Later edits to a local
                ' record reach the sheet only when it is assigned back to the Tag, as
                ' sprFood_ComboCloseUp does.
                ws.Cells(I, 0).Tag = blR(I)

                ws.Cells(I, hTagIndex("식이")).Value = blR(I).Name
                ws.Cells(I, hTagIndex("보호자")).Value = blR(I).bName
                ws.Cells(I, hTagIndex("칼로리")).Value = blR(I).Calory
                ws.Cells(I, hTagIndex("참고사항")).Value = blR(I).Memo
                ws.Cells(I, hTagIndex("사용자")).Value = blR(I).inUser
                ws.Cells(I, hTagIndex("C")).Value = blR(I).Chk
                ws.Cells(I, hTagIndex("blAuto")).Value = blR(I).Auto

                ws.Cells(I, hTagIndex("이전식이코드")).Value = blR(I).prevGubun
                ws.Cells(I, hTagIndex("이전식이명칭")).Value = blR(I).prevName
                ws.Cells(I, hTagIndex("이전보호자코드")).Value = blR(I).prevBGubun
                ws.Cells(I, hTagIndex("이전보호자명칭")).Value = blR(I).prevBName
                ws.Cells(I, hTagIndex("이전칼로리")).Value = blR(I).prevCalory
                ws.Cells(I, hTagIndex("이전참고")).Value = blR(I).prevMemo

                ws.Cells(I, hTagIndex("재입원")).Value = blR(I).reIn
                ' Unlocks first, so a row locked by an earlier load becomes editable again unless
                ' the Chk test below locks it.
                ws.Cells(I, 0, I, hTagIndex("참고사항")).Locked = False

                ' prevChk is "1" only for slots prefilled by prevEatSeek, which are shown in gray.
                ' Otherwise a slot with Chk "1" is tinted green and locked against edits.
                If Trim(blR(I).prevChk) = "1" Then
                    ws.Cells(I, 0, I, hTagIndex("참고사항")).ForeColor = Color.Gray
                ElseIf Trim(blR(I).Chk) = "1" Then
                    ws.Cells(I, 0, I, hTagIndex("참고사항")).BackColor = Color.FromArgb(222, 250, 184)
                    ws.Cells(I, 0, I, hTagIndex("참고사항")).Locked = True
                End If

                ' Codes saved for this date are shown in blue, but prefilled codes are not.
                If Trim(blR(I).prevChk) <> "1" Then
                    If blR(I).Gubun <> "" Then
                        ws.Cells(I, 0, I, hTagIndex("식이")).ForeColor = Color.Blue
                    End If
                    If blR(I).bGubun <> "" Then
                        ws.Cells(I, 0, I, hTagIndex("보호자")).ForeColor = Color.Blue
                    End If
                End If

                ' For users without update rights, slots of an already saved row (Auto > 0) are
                ' shown in olive across every column.
                If Trim(usrR.aUpdate) <> "1" And blR(I).Auto > 0 Then
                    ws.Cells(I, 0, I, ws.ColumnCount - 1).ForeColor = Color.Olive
                End If

                ' Paints the cells when the stored flag is "1".
                SetReInBackColorToSpread(I, blR(I).reIn)

                BesikCodeData.Display.SetCellBackColor(Bk, ws.Cells(I, ws.Columns("식이").Index), blR(I).Gubun)
                BesikCodeData.Display.SetCellBackColor(Bk, ws.Cells(I, ws.Columns("보호자").Index), blR(I).bGubun)
            End With
        Next
        ws = Nothing
    End Sub

    ''' <summary>
    ''' Fills blR from the newest besiklist row for this saup and chart dated before Ymd. Each slot
    ''' is marked prevChk "1" with Auto 0, so FoodLoad grays it and a save inserts a new row. If no
    ''' earlier row matches, blR is left unchanged.
    ''' </summary>
    Private Sub prevEatSeek(ByVal Saup As String, ByVal Chart As String, ByVal Ymd As String, ByRef blR As blRecord(), ByVal Ibymd As String)
        Dim sSQL As String
        sSQL = " SELECT * FROM besiklist "
        sSQL += " WHERE bl_saup = '" & modCommon.SqlStr(Saup) & "' "
        sSQL += " AND bl_chart = '" & modCommon.SqlStr(Chart) & "' "

        '월중 가장최근 마지막식이만 표출
        If BaseListData.식이표시.마지막식이자동입력 = True Then
            If Ibymd <> "" Then
                Dim sOutLiveYMD As DateTime = DateTime.ParseExact(Ibymd, "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
                Dim sInMonthAgo As DateTime = sOutLiveYMD.AddMonths(-1)
                Dim sYMDMonthAgo As String = sInMonthAgo.ToString("yyyyMMdd")

                sSQL += " AND bl_ymd >= '" & sYMDMonthAgo & "' "
            Else
                sSQL += " AND bl_ymd >= '" & modCommon.SqlStr(Ibymd) & "' "
            End If
        Else
            sSQL += " AND bl_ymd >= '" & modCommon.SqlStr(Ibymd) & "' "
        End If

        ' Strictly earlier than Ymd. Descending order with LIMIT 1 picks the latest date, which
        ' relies on yyyyMMdd strings sorting the same way as dates.
        sSQL += " AND bl_ymd < '" & modCommon.SqlStr(Ymd) & "' "
        sSQL += " ORDER BY bl_ymd DESC "
        sSQL += " LIMIT 1 "
        Dim dt As DataTable = My_SELECT(DbConnection, sSQL, WSREC.DBDir)
        If dt.Rows.Count = 0 Then dt = Nothing : Exit Sub

        Dim dr As DataRow = dt.Rows(0)
        For I As Integer = 0 To UBound(blR, 1)
            With blR(I)
                ' Auto 0 forces a later save to insert. The numbers 1 and 0 given to prevChk and
                ' Cancel are converted to the strings "1" and "0".
                .Auto = 0
                .prevChk = 1 '전월사용 디폴트 체크처리
                .Gubun = Trim(dr("bl_" & _bArr(I) & "_gubun") & "")
                .Name = Trim(dr("bl_" & _bArr(I) & "_name") & "")
                .bGubun = Trim(dr("bl_" & _bArr(I) & "_bgubun") & "")
                .bName = Trim(dr("bl_" & _bArr(I) & "_bname") & "")
                .Calory = Trim(dr("bl_" & _bArr(I) & "_calory") & "")
                .Cancel = 0
                .inUser = ""
                .Memo = Trim(dr("bl_" & _bArr(I) & "_memo") & "")


                ' The code is split into its first two characters and characters 4 and 5; for
                ' "ABCDE" this gives "AB" and "DE", and the third character is skipped. A code
                ' with no besikcode entry valid after Ymd empties the slot and drops its gray
                ' mark, so expired codes are not carried forward.
                If foodCodeSeek(Microsoft.VisualBasic.Left(.Gubun, 2), Mid(.Gubun, 4, 2), Ymd) = False Then
                    .prevChk = 0

                    .Gubun = ""
                    .Name = ""
                    .bGubun = ""
                    .bName = ""
                    .Calory = ""
                    .Memo = ""
                End If
            End With
        Next
        dt = Nothing

        ' Unless Setup231 is "1", one slot's values are copied to the first three slots,
        ' preferring index 2, then index 1, then index 0. For example, if only index 1 has a code,
        ' indexes 0 and 2 become copies of it. Index 3 is never touched, and assigning a structure
        ' copies it, so each slot stays independent.
        Dim Setup231 As String
        Setup231 = Trim(WSREC.Setup231)

        If Setup231 <> "1" Then
            If Trim(blR(2).Gubun) <> "" Or Trim(blR(2).bGubun) <> "" Then
                blR(1) = blR(2)
                blR(0) = blR(2)
            ElseIf Trim(blR(1).Gubun) <> "" Or Trim(blR(1).bGubun) <> "" Then
                blR(2) = blR(1)
                blR(0) = blR(1)
            Else
                blR(2) = blR(0)
                blR(1) = blR(0)
            End If
        End If

    End Sub

    ''' <summary>
    ''' True when besikcode holds a row with bc_index '1', the given gubun and secode, and bc_endymd
    ''' greater than Ymd, compared as strings.
    ''' </summary>
    Public Function foodCodeSeek(ByVal bcGubun As String, ByVal seCode As String, ByVal Ymd As String) As Boolean
        Dim Sql As String, dt As DataTable

        Sql = " SELECT 1 FROM besikcode "
        Sql += " WHERE bc_index = '1' "
        Sql += " AND bc_gubun = '" & modCommon.SqlStr(bcGubun) & "' "
        Sql += " AND bc_secode = '" & modCommon.SqlStr(seCode) & "' "
        Sql += " AND bc_endymd > '" & modCommon.SqlStr(Ymd) & "' "
        dt = My_SELECT(DbConnection, Sql, WSREC.DBDir)
        If dt.Rows.Count = 0 Then foodCodeSeek = False Else foodCodeSeek = True
    End Function

    Private Function blAutoSeek(ByVal Saup As String, ByVal Chart As String, ByVal Ymd As String) As Integer
        Dim Sql As String = " SELECT bl_auto FROM besiklist WHERE bl_saup = @Saup AND bl_chart = @Chart AND bl_ymd = @Ymd LIMIT 1 "
        blAutoSeek = DpQueryFirst(Of Integer)(DbConnection, Sql, New With {Saup, Chart, Ymd}, WSREC.DBDir)
    End Function

    ''' <summary>
    ''' Loads the class by reflection and calls it late-bound. mGubun is "2" when Hanbang is set and
    ''' "1" otherwise, the same value btnSave_Click writes to bl_yh.
    ''' </summary>
    Private Sub btnAll_Click(sender As Object, e As EventArgs) Handles btnAll.Click
        Dim Bs = DllReflection("cspDaysBesik.dll", "clsDaysBesik")

        Dim mGubun As String = IIf(Public_Main.Hanbang = True, "2", "1")
        Bs.DaysBesik(DbConnection, WSREC, PatientSetupRecords, Public_Main.mUsrR, mGubun)
    End Sub

    ''' <summary>
    ''' Opens the history form only when a chart is selected.
    ''' </summary>
    Private Sub BtnPrev_Click(sender As Object, e As EventArgs) Handles BtnPrev.Click
        Dim JR As jrRecord = Public_Main.JR
        If Trim(JR.Chart) <> "" Then
            Dim SelSet As Integer = IIf(Public_Main.JINSU = False And Trim(Public_Main.mUsrR.Part) = "9", 1, 0)
            Dim fm As New frmFoodHistory
            Call fm.foodList(JR.Chart, Public_Main.It.Ibymd, JR.Ymd, Public_Main.mUsrR, JR.Saup, Public_Main.It.Ibymd, JR.Suname, JR.Sex, Trim(JR.Age))
            fm.Show()
        End If
    End Sub


    ''' <summary>
    ''' With no chart, the click is cancelled. A right-click on the 식이 or 보호자 column opens the
    ''' context menu. Any other click turns the clicked cell into the dropdown for its column. The
    ''' tag index is rebuilt on every click.
    ''' </summary>
    Private Sub sprFood_CellClick(sender As Object, e As CellClickEventArgs) Handles sprFood.CellClick
        Dim hTagIndex As Dictionary(Of String, Integer) = Get_SpreadHeaderTagIndex(sprFood, 0, 0)

        Dim JR As jrRecord = Public_Main.JR
        If Trim(JR.Chart) = "" Then e.Cancel = True : Exit Sub

        Dim ws As SheetView = sprFood.Sheets(0)

        If e.Button = MouseButtons.Right And e.ColumnHeader = False Then
            ' Moving the active cell matters: 식이취소_Click reads ActiveRowIndex and
            ' ActiveColumnIndex to know which slot and column to cancel.
            ws.SetActiveCell(e.Row, e.Column)

            Select Case e.Column
                Case hTagIndex("식이"), hTagIndex("보호자")
                    Dim ReIbwon As Boolean = modPublic.IsReIbwon(JR, Public_Main.IT)
                    Dim blR As blRecord = GetBlByRow(e.Row)

                    ' Cancelling is offered only for a saved row (Auto > 0) that has a stored code
                    ' in the clicked column. Otherwise the menu is not shown at all. The copy of
                    ' the record put into the menu item's Tag is what 식이취소_Click later reads.
                    If blR.Auto > 0 Then
                        If e.Column = hTagIndex("식이") Then
                            If blR.prevGubun = "" Then Exit Sub
                        Else
                            If blR.prevBGubun = "" Then Exit Sub
                        End If

                        식이취소.Text = IIf(e.Column = hTagIndex("식이"),
                                         "식이(" & blR.prevName & ")취소",
                                         "보호자식이(" & blR.prevBName & ")취소")
                        식이취소.Tag = blR
                    End If
                    식이취소.Visible = blR.Auto > 0
                    재입원Sep.Visible = ReIbwon
                    재입원등록.Visible = ReIbwon
                    재입원등록취소.Visible = ReIbwon
                    ' Exit Sub skips the ws = Nothing below; only the left-click path reaches it.
                    MealContextMenu.Show(Cursor.Position)
                    Exit Sub
            End Select
        Else
            ' Each editable column gets its own dropdown: 보호자 passes "07" so fdComboSet asks for
            ' the full menu, 칼로리 gets a fixed list, and 참고사항 gets a list read from the database.
            Select Case e.Column
                Case hTagIndex("식이")
                    Call fdComboSet(e.Row, e.Column, JR)
                Case hTagIndex("보호자")
                    Call fdComboSet(e.Row, e.Column, JR, "07")
                Case hTagIndex("칼로리")
                    Call fdCaloryComboSet(e.Row, e.Column)
                Case hTagIndex("참고사항")
                    Call fdReasonComboSet(e.Row, e.Column)
            End Select
            ws = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh dropdown on each click. It first rewrites the kt row with code '2020' through
    ''' REPLACE INTO, then lists br_myung from every br row whose code starts with '20', sorted by
    ''' name.
    ''' </summary>
    Private Sub fdReasonComboSet(ByVal Row As Integer, ByVal Col As Integer)
        Dim ComboBox As GcComboBoxCellType = New GcComboBoxCellType

        ComboBox.ListColumns.Add("참고사항")
        ComboBox.ListColumns(0).Width = 300
        ComboBox.DropDown.Width = 300
        ComboBox.DropDownMaxHeight = 600
        ' The cell type is assigned before the items are added; it is the same object, so the
        ' items still appear in the cell's list.
        sprFood.Sheets(0).Cells(Row, Col).CellType = ComboBox

        Dim Sql As String
        Dim Dt As DataTable

        Sql = " REPLACE INTO kt "
        Sql += " ( kt_code, kt_myung, kt_kita, kt_username ) "
        Sql += " VALUES ( "
        Sql += " '2020', '식이 참고사항', '', '' ) "
        My_EXECUTE(DbConnection, Sql, WSREC.DBDir)
        Sql = " SELECT br_myung FROM br "
        Sql += " WHERE LEFT(br_code, 2) = '20' "
        Sql += " ORDER BY br_myung ASC "
        Dt = My_SELECT(DbConnection, Sql, WSREC.DBDir)
        If Dt.Rows.Count > 0 Then
            For Each Dr As DataRow In Dt.Rows
                ComboBox.Items.Add(Trim(Dr("br_myung") & ""))
            Next
        End If
        Dt = Nothing
    End Sub

    ''' <summary>
    ''' IsAllMenu is true only when sGubun is "07", which sprFood_CellClick passes for the 보호자
    ''' column.
    ''' </summary>
    Private Sub fdComboSet(ByVal Row As Integer, ByVal Col As Integer, ByVal JR As jrRecord, Optional ByVal sGubun As String = "")
        Dim IsAllMenu As Boolean = (sGubun = "07")

        sprFood.Sheets(0).Cells(Row, Col).CellType = clsSpread.GcCombo.GetCellType_Food(JR.Ymd, JR.Yuhyung,
                                                        IsAllMenu, Public_Main.Hanbang)
    End Sub

    ''' <summary>
    ''' Applies the chosen code to the row's record and fills the 칼로리 cell. Because the Tag holds a
    ''' copy, every branch assigns the edited record back to the Tag.
    ''' </summary>
    Private Sub sprFood_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprFood.ComboCloseUp
        If TypeOf e.EditingControl Is GcComboBoxEditingControl Then
            Dim Base As GcComboBoxEditingControl = CType(e.EditingControl, GcComboBoxEditingControl)
            Dim hTagIndex As Dictionary(Of String, Integer) = Get_SpreadHeaderTagIndex(sprFood, 0, 0)
            If hTagIndex.Count = 0 Then Exit Sub
            Dim ws As SheetView = sprFood.Sheets(0)
            ' A row without a record gets an error message and no changes.
            If TypeOf ws.Cells(e.Row, 0).Tag IsNot blRecord Then
                Call Msg("오류")
                Exit Sub
            End If
            Dim blR As blRecord = ws.Cells(e.Row, 0).Tag
            Select Case e.Column
                Case hTagIndex("식이"), hTagIndex("보호자")
                    Dim ComboCode As String = CType(Base, GcComboBox).SelectedValue
                    ' An empty choice blanks the clicked column and the row's calorie. Since both
                    ' columns share one calorie, clearing either one empties it even if the other
                    ' column still holds a code.
                    If ComboCode = "" Then
                        ws.Cells(e.Row, e.Column).Value = ""
                        ws.Cells(e.Row, hTagIndex("칼로리")).Value = ""

                        If e.Column = hTagIndex("식이") Then
                            blR.Gubun = ""
                            blR.Name = ""
                        Else
                            blR.bGubun = ""
                            blR.bName = ""
                        End If
                        blR.Calory = ""
                        ws.Cells(e.Row, 0).Tag = blR
                    Else
                        ' The code is split like in foodCodeSeek. Validity is checked against
                        ' Public_Main.Schedule, not JR.Ymd.
                        Dim Calory As String = eatCalorySeek(Microsoft.VisualBasic.Left(ComboCode, 2), Mid(ComboCode, 4, 2),
                                                     Format(Public_Main.Schedule, "yyyyMMdd"))
                        ws.Cells(e.Row, hTagIndex("칼로리")).Value = Calory


                        If e.Column = hTagIndex("식이") Then
                            blR.Gubun = CType(Base, GcComboBox).SelectedValue
                            blR.Name = Base.Text
                        Else
                            blR.bGubun = CType(Base, GcComboBox).SelectedValue
                            blR.bName = Base.Text
                        End If
                        ' The calorie of the latest choice replaces the row's calorie, whichever
                        ' column was changed.
                        blR.Calory = Calory
                        ws.Cells(e.Row, 0).Tag = blR
                    End If
            End Select
            ws = Nothing
        End If
    End Sub

    Private Sub fdCaloryComboSet(ByVal Row As Integer, ByVal Col As Integer)
        Dim ComboBox As GcComboBoxCellType = New GcComboBoxCellType

        ComboBox.ListColumns.Add("칼로리")
        ComboBox.ListColumns(0).Width = 60
        ComboBox.DropDown.Width = 60
        ComboBox.DropDownMaxHeight = 600

        sprFood.Sheets(0).Cells(Row, Col).CellType = ComboBox

        For I As Integer = 1 To 30
            ComboBox.Items.Add(New ListItemInfo(New Object() {I * 100}))
        Next
    End Sub

    ''' <summary>
    ''' Returns the trimmed bc_calory of the first matching besikcode row, with the same filters as
    ''' foodCodeSeek, or "" when none matches.
    ''' </summary>
    Public Function eatCalorySeek(ByVal Gubun As String, ByVal seCode As String, ByVal Ymd As String) As String
        Dim Sql As String, dt As DataTable

        Sql = " SELECT bc_calory FROM besikcode "
        Sql += " WHERE bc_index = '1' "
        Sql += " AND bc_gubun = '" & modCommon.SqlStr(Gubun) & "' "
        Sql += " AND bc_secode = '" & modCommon.SqlStr(seCode) & "' "
        Sql += " AND bc_endymd > '" & modCommon.SqlStr(Ymd) & "' "
        Sql += " ORDER BY bc_secode ASC "
        dt = My_SELECT(DbConnection, Sql, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            eatCalorySeek = ""
        Else
            eatCalorySeek = Trim(dt.Rows(0)("bc_calory") & "")
        End If
        dt = Nothing
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim usrR As cspVarSetup.clsVarSetup.userRecord = Public_Main.mUsrR
        ' Saving needs aInsert "1"; the later checks for jaboyn and Permission also stop before
        ' anything is written.
        If Trim(usrR.aInsert) <> "1" Then
            Msg(usrR.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!")
            Exit Sub
        End If

        ' Five elements with index 0 unused. Sheet row R goes to R + 1, so indexes 1 to 4 line up
        ' with the b, l, d and k columns in the SQL below.
        Dim blR(4) As blRecord

        Dim JR As jrRecord = Public_Main.JR
        If Trim(JR.Chart) = "" Then Exit Sub

        Dim IT As ittRecord = Public_Main.IT

        Dim mGubun As String = IIf(Public_Main.Hanbang = True, "2", "1")
        Dim hTagIndex As Dictionary(Of String, Integer) = Get_SpreadHeaderTagIndex(sprFood, 0, 0)
        If hTagIndex.Count = 0 Then Exit Sub

        If IT.Jaboyn = "4" Then
            Msg("협진건입니다. 주과에서 저장해 주세요.")
            Exit Sub
        End If
        ' Exits before the button is disabled, so a failed permission check leaves the form
        ' usable.
        If clsCert.Permission(usrR) = False Then Exit Sub

        ' Disabled while saving, and enabled again either when a row lacks a record or after the
        ' reload at the end.
        btnSave.Enabled = False

        '항상 0에서부터 시작.
        Dim ws As SheetView = sprFood.Sheets(0)
        For R As Integer = 0 To ws.RowCount - 1

            'blRecord 가 없을경우 저장하지 않아야함.
            If TypeOf ws.Cells(R, 0).Tag IsNot blRecord Then
                btnSave.Enabled = True
                Exit Sub
            End If

            ' Starts from the Tag copy and clears the flags that only this save fills in.
            blR(R + 1) = GetBlByRow(R)
            blR(R + 1).Changed = "0"
            blR(R + 1).prevChange = ""
            blR(R + 1).reInsert = False

            ' A slot with no stored code in either column also gets its inuser column written when
            ' an existing row is updated.
            If Trim(blR(R + 1).prevGubun) = "" And Trim(blR(R + 1).prevBGubun) = "" Then
                blR(R + 1).reInsert = True
            End If

            If Trim(blR(R + 1).inUser) = "" Then blR(R + 1).inUser = usrR.ID

            ' The cell text decides emptiness, so a cell cleared by typing also clears the
            ' record's code. A non-empty 식이 cell resets the cancel mark; the 보호자 cell does not.
            If Trim(ws.Cells(R, hTagIndex("식이")).Value & "") = "" Then
                blR(R + 1).Gubun = ""
                blR(R + 1).Name = ""
            Else
                blR(R + 1).Cancel = "0"
                blR(R + 1).caUser = ""
            End If
            If Trim(ws.Cells(R, hTagIndex("보호자")).Value & "") = "" Then
                blR(R + 1).bGubun = ""
                blR(R + 1).bName = ""
            End If

            ' A slot that now has no code but had one stored is marked cancelled by the saving
            ' user. For example, prevGubun "X" with both cells blank sets Cancel to "1".
            If (blR(R + 1).Gubun = "" And blR(R + 1).bGubun = "") _
                            AndAlso (blR(R + 1).prevGubun <> "" Or blR(R + 1).prevBGubun <> "") Then
                'gubun, prevgubun 전부 빈칸일경우 취소처리(기존에 입력했던 식이를 취소하였습니다.)
                blR(R + 1).Cancel = "1"
                blR(R + 1).caUser = usrR.ID
            End If

            ' Calorie, note and re-admission flag are taken from the cells, so typed values win
            ' over the Tag record.
            blR(R + 1).Calory = Trim(ws.Cells(R, hTagIndex("칼로리")).Value)
            blR(R + 1).Memo = Trim(ws.Cells(R, hTagIndex("참고사항")).Value)
            blR(R + 1).reIn = Trim(ws.Cells(R, hTagIndex("재입원")).Value)
        Next
        ws = Nothing

        ' Change decides whether anything is saved at all. ReChange decides whether an existing
        ' row gets a full content update.
        Dim Change As Boolean, ReChange As Boolean
        Change = True : ReChange = False

        Dim Sql As String
        ' All four records carry the same Auto, so slot 1 alone tells whether the sheet came from
        ' a stored row. Without a stored row, at least one slot needs a code or nothing is saved.
        If blR(1).Auto = 0 Then
            Change = False
            For I As Integer = 1 To 4
                With blR(I)
                    If Trim(.Gubun) <> "" Or Trim(.bGubun) <> "" Then
                        Change = True
                        Exit For
                    End If
                End With
            Next
        Else
            ' With a stored row, Change stays True and each slot is compared with its snapshot.
            ' For example, a calorie edited from 1800 to 2000 marks the slot Changed "1" and
            ' records "칼로리 : 1800" among the old values in prevChange.
            For I As Integer = 1 To 4
                With blR(I)
                    If Trim(.Gubun) <> Trim(.prevGubun) Or
                   Trim(.bGubun) <> Trim(.prevBGubun) Or
                   Trim(.Calory) <> Trim(.prevCalory) Or
                   Trim(.Memo) <> Trim(.prevMemo) Then
                        .Changed = "1"
                        .prevChange = "식이 : " & blR(I).prevName & "  " & "보호자 : " & blR(I).prevBName & "  " & "칼로리 : " & blR(I).prevCalory & "  " & "참고 : " & blR(I).prevMemo
                        ReChange = True
                    End If
                End With
            Next
        End If


        If Change = False Then
            Msg("저장할 식이가 등록되지 않았습니다.!!")
        Else
            Dim SaveAC As SaveLogKind = SaveLogKind.BesikList_Insert
            ' Insert or update is decided by the table at save time, not by the Auto loaded into
            ' the sheet.
            Dim blAuto As Integer = blAutoSeek(JR.Saup, JR.Chart, JR.Ymd)
            If blAuto = 0 Then
                ' Inserts with bl_auto NULL. blAuto is passed to My_EXECUTE and then used as the
                ' key for the log entry and the certification request.
                Sql = " REPLACE INTO besiklist "
                Sql += " ( bl_auto, bl_yh, bl_saup, bl_chart, bl_ymd, bl_bscode, bl_suname, bl_sex, bl_nai, "
                Sql += " bl_b_chk, bl_b_gubun, bl_b_name, bl_b_bgubun, bl_b_bname, bl_b_calory, bl_b_inuser, bl_b_indate, bl_b_upuser, bl_b_update, bl_b_user, bl_b_date, bl_b_cancel, bl_b_causer, bl_b_cadate, bl_b_memo, bl_b_rein, "
                Sql += " bl_l_chk, bl_l_gubun, bl_l_name, bl_l_bgubun, bl_l_bname, bl_l_calory, bl_l_inuser, bl_l_indate, bl_l_upuser, bl_l_update, bl_l_user, bl_l_date, bl_l_cancel, bl_l_causer, bl_l_cadate, bl_l_memo, bl_l_rein, "
                Sql += " bl_d_chk, bl_d_gubun, bl_d_name, bl_d_bgubun, bl_d_bname, bl_d_calory, bl_d_inuser, bl_d_indate, bl_d_upuser, bl_d_update, bl_d_user, bl_d_date, bl_d_cancel, bl_d_causer, bl_d_cadate, bl_d_memo, bl_d_rein, "
                Sql += " bl_k_chk, bl_k_gubun, bl_k_name, bl_k_bgubun, bl_k_bname, bl_k_calory, bl_k_inuser, bl_k_indate, bl_k_upuser, bl_k_update, bl_k_user, bl_k_date, bl_k_cancel, bl_k_causer, bl_k_cadate, bl_k_memo, bl_k_rein, "
                Sql += " bl_etc1, bl_etc2, bl_etc3, bl_etc4, bl_etc5, bl_etc6, bl_etc7, bl_etc8, bl_etc9, bl_etc10 ) "
                Sql += " VALUES( "
                Sql += " NULL, '" & mGubun & "', '" & modCommon.SqlStr(JR.Saup) & "', '" & modCommon.SqlStr(JR.Chart) & "', '" & modCommon.SqlStr(JR.Ymd) & "', '" & modCommon.SqlStr(IT.Bscode) & "', '" & modCommon.SqlStr(JR.Suname) & "', '" & modCommon.SqlStr(JR.Sex) & "', '" & modCommon.SqlStr(JR.Age) & "', "
                ' Each slot starts with chk and cancel '0', the insert time in indate, and empty
                ' update, user and cancel columns.
                Sql += " '0', '" & modCommon.SqlStr(blR(1).Gubun) & "', '" & modCommon.SqlStr(blR(1).Name) & "', '" & modCommon.SqlStr(blR(1).bGubun) & "', '" & modCommon.SqlStr(blR(1).bName) & "', '" & modCommon.SqlStr(blR(1).Calory) & "', '" & modCommon.SqlStr(blR(1).inUser) & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', '', '0', '', '', '" & modCommon.SqlStr(blR(1).Memo) & "', '" & modCommon.SqlStr(blR(1).reIn) & "',"
                Sql += " '0', '" & modCommon.SqlStr(blR(2).Gubun) & "', '" & modCommon.SqlStr(blR(2).Name) & "', '" & modCommon.SqlStr(blR(2).bGubun) & "', '" & modCommon.SqlStr(blR(2).bName) & "', '" & modCommon.SqlStr(blR(2).Calory) & "', '" & modCommon.SqlStr(blR(2).inUser) & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', '', '0', '', '', '" & modCommon.SqlStr(blR(2).Memo) & "', '" & modCommon.SqlStr(blR(2).reIn) & "',"
                Sql += " '0', '" & modCommon.SqlStr(blR(3).Gubun) & "', '" & modCommon.SqlStr(blR(3).Name) & "', '" & modCommon.SqlStr(blR(3).bGubun) & "', '" & modCommon.SqlStr(blR(3).bName) & "', '" & modCommon.SqlStr(blR(3).Calory) & "', '" & modCommon.SqlStr(blR(3).inUser) & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', '', '0', '', '', '" & modCommon.SqlStr(blR(3).Memo) & "', '" & modCommon.SqlStr(blR(3).reIn) & "',"
                Sql += " '0', '" & modCommon.SqlStr(blR(4).Gubun) & "', '" & modCommon.SqlStr(blR(4).Name) & "', '" & modCommon.SqlStr(blR(4).bGubun) & "', '" & modCommon.SqlStr(blR(4).bName) & "', '" & modCommon.SqlStr(blR(4).Calory) & "', '" & modCommon.SqlStr(blR(4).inUser) & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', '', '0', '', '', '" & modCommon.SqlStr(blR(4).Memo) & "', '" & modCommon.SqlStr(blR(4).reIn) & "',"
                Sql += " '', '', '', '', '', '', '', '', '', '' ) "
                My_EXECUTE(DbConnection, Sql, WSREC.DBDir, blAuto)
                Call CsLog.Save(WSREC.DBDir, "besiklist", SaveAC, usrR.ID, $"AND bl_auto = {blAuto}")
            Else
                ' When no slot's content changed, only the patient fields and re-admission flags
                ' are written. GoTo then skips the log entry and the certification request, but
                ' the success message is still shown.
                If ReChange = False Then
                    Sql = $" 
UPDATE besiklist SET 
  bl_yh = '{mGubun}'
, bl_suname = '{modCommon.SqlStr(JR.Suname)}'
, bl_sex = '{modCommon.SqlStr(JR.Sex)}'
, bl_nai = '{modCommon.SqlStr(JR.Age)}'
, bl_bscode = '{modCommon.SqlStr(IT.Bscode)}' 
, bl_b_rein = '{modCommon.SqlStr(blR(1).reIn)}'
, bl_l_rein = '{modCommon.SqlStr(blR(2).reIn)}'
, bl_d_rein = '{modCommon.SqlStr(blR(3).reIn)}'
, bl_k_rein = '{modCommon.SqlStr(blR(4).reIn)}'
WHERE bl_auto = {blAuto} "
                    My_EXECUTE(DbConnection, Sql, WSREC.DBDir)
                    GoTo Save_Skip
                Else
                    SaveAC = SaveLogKind.BesikList_Update

                    ' The per-slot Changed flag goes to bl_etc1 to bl_etc4 and the old-value text
                    ' to bl_etc5 to bl_etc8, in b, l, d, k order.
                    Sql = $"
UPDATE besiklist SET
  bl_yh = '{mGubun}'
, bl_suname = '{modCommon.SqlStr(JR.Suname)}'
, bl_sex = '{modCommon.SqlStr(JR.Sex)}'
, bl_nai = '{modCommon.SqlStr(JR.Age)}'
, bl_bscode = '{modCommon.SqlStr(IT.Bscode)}'
, bl_b_gubun = '{modCommon.SqlStr(blR(1).Gubun)}'
, bl_b_name = '{modCommon.SqlStr(blR(1).Name)}'
, bl_b_bgubun = '{modCommon.SqlStr(blR(1).bGubun)}'
, bl_b_bname = '{modCommon.SqlStr(blR(1).bName)}'
, bl_b_calory = '{modCommon.SqlStr(blR(1).Calory)}'
, bl_b_upuser = '{modCommon.SqlStr(usrR.ID)}'
, bl_b_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s')
, bl_b_memo = '{modCommon.SqlStr(blR(1).Memo)}'
, bl_etc1 = '{blR(1).Changed}' 
, bl_etc5 = '{modCommon.SqlStr(blR(1).prevChange)}'  
, bl_l_gubun = '{modCommon.SqlStr(blR(2).Gubun)}'
, bl_l_name = '{modCommon.SqlStr(blR(2).Name)}'
, bl_l_bgubun = '{modCommon.SqlStr(blR(2).bGubun)}'
, bl_l_bname = '{modCommon.SqlStr(blR(2).bName)}'
, bl_l_calory = '{modCommon.SqlStr(blR(2).Calory)}' 
, bl_l_upuser = '{modCommon.SqlStr(usrR.ID)}'
, bl_l_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s')
, bl_l_memo = '{modCommon.SqlStr(blR(2).Memo)}'
, bl_etc2 = '{blR(2).Changed}'
, bl_etc6 = '{modCommon.SqlStr(blR(2).prevChange)}'
, bl_d_gubun = '{modCommon.SqlStr(blR(3).Gubun)}'
, bl_d_name = '{modCommon.SqlStr(blR(3).Name)}'
, bl_d_bgubun = '{modCommon.SqlStr(blR(3).bGubun)}'
, bl_d_bname = '{modCommon.SqlStr(blR(3).bName)}'
, bl_d_calory = '{modCommon.SqlStr(blR(3).Calory)}'
, bl_d_upuser = '{modCommon.SqlStr(usrR.ID)}'
, bl_d_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s')
, bl_d_memo = '{modCommon.SqlStr(blR(3).Memo)}'
, bl_etc3 = '{blR(3).Changed}'
, bl_etc7 = '{modCommon.SqlStr(blR(3).prevChange)}'
, bl_k_gubun = '{modCommon.SqlStr(blR(4).Gubun)}'
, bl_k_name = '{modCommon.SqlStr(blR(4).Name)}'
, bl_k_bgubun = '{modCommon.SqlStr(blR(4).bGubun)}'
, bl_k_bname = '{modCommon.SqlStr(blR(4).bName)}'
, bl_k_calory = '{modCommon.SqlStr(blR(4).Calory)}'
, bl_k_upuser = '{modCommon.SqlStr(usrR.ID)}'
, bl_k_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s')
, bl_k_memo = '{modCommon.SqlStr(blR(4).Memo)}'
, bl_b_rein = '{modCommon.SqlStr(blR(1).reIn)}'
, bl_l_rein = '{modCommon.SqlStr(blR(2).reIn)}'
, bl_d_rein = '{modCommon.SqlStr(blR(3).reIn)}'
, bl_k_rein = '{modCommon.SqlStr(blR(4).reIn)}'
, bl_etc4 = '{blR(4).Changed}' 
, bl_etc8 = '{modCommon.SqlStr(blR(4).prevChange)}' "

                    Dim bKind() As String = {"b", "l", "d", "k"}

                    For I As Integer = 1 To 4
                        Dim bKindIndex As Integer = I - 1
                        ' Slots that had no stored code get their inuser set as well, as an insert
                        ' would.
                        If blR(I).reInsert = True Then
                            Sql &= $"
, bl_{bKind(bKindIndex)}_inuser = '{modCommon.SqlStr(blR(I).inUser)}' "
                        End If

                        ' A slot that holds any code has its cancel columns cleared.
                        If Trim(blR(I).Gubun) <> "" Or Trim(blR(I).bGubun) <> "" Then
                            Sql &= $" 
, bl_{bKind(bKindIndex)}_cancel = '0', bl_{bKind(bKindIndex)}_causer = '',  bl_{bKind(bKindIndex)}_cadate = '' "
                        End If

                        ' Slots marked cancelled while reading the sheet record the cancelling
                        ' user and the time.
                        If blR(I).Cancel = "1" Then
                            Sql &= $" , bl_{bKind(bKindIndex)}_cancel = '1', bl_{bKind(bKindIndex)}_causer = '{modCommon.SqlStr(blR(I).caUser)}', bl_{bKind(bKindIndex)}_cadate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
                        End If
                    Next

                    Sql &= $"
WHERE bl_auto = {blAuto} "
                    My_EXECUTE(DbConnection, Sql, WSREC.DBDir)
                    Call CsLog.Save(WSREC.DBDir, "besiklist", SaveAC, usrR.ID, $"AND bl_auto = {blAuto}")
                End If
            End If

            ' When the certification request succeeds, bl_etc10 is set through
            ' BesikListCertUpdate. This runs after an insert or a content update.
            If clsCert.RequestE(usrR,
                                SaveAC,
                                RequestKind.OTC,
                                New Cert.RequestKey(blAuto)) = True Then
                BesikListCertUpdate(blAuto)
            End If
Save_Skip:
            ' Both the full save and the GoTo path from the flags-only update land on this
            ' message.
            Call Msg("저장이 완료되었습니다.")
        End If

        ' Reloading refreshes the snapshots and colors, so the next save compares against what is
        ' now stored. It also runs when nothing was saved, which discards unsaved edits.
        Call FoodLoad()
        btnSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Reverts one column of a saved slot to what remains of its snapshot. The record comes from
    ''' the menu item's Tag, set when the menu was opened, and is read late-bound through sender.
    ''' </summary>
    Private Sub 식이취소_Click(sender As Object, e As EventArgs) Handles 식이취소.Click
        If TypeOf sender.Tag IsNot blRecord Then Exit Sub

        Dim hTagIndex As Dictionary(Of String, Integer) = Get_SpreadHeaderTagIndex(sprFood, 0, 0)
        If hTagIndex.Count = 0 Then Exit Sub

        Dim hTagIndexRow As Dictionary(Of String, Integer) = Get_SpreadHeaderTagIndex(sprFood, 0, 1)
        If hTagIndex.Count = 0 Then Exit Sub

        Dim blR As blRecord = sender.Tag
        Dim usrR As clsVarSetup.userRecord = Public_Main.mUsrR

        ' Slots with Chk "1" cannot be cancelled.
        If Trim(blR.Chk) = "1" Then
            Msg("해당식이는 이미 영양실에서 처리 완료되었습니다.!!")
            Exit Sub
        End If
        If Trim(usrR.aDelete) <> "1" Then
            Msg(usrR.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!")
            Exit Sub
        End If

        ' The active cell was set by the right-click in sprFood_CellClick, so it names the clicked
        ' slot and column.
        Dim Row As Integer = sprFood.Sheets(0).ActiveRowIndex
        Dim Col As Integer = sprFood.Sheets(0).ActiveColumnIndex

        Dim sMeg As String = ""
        Dim sGubun As String = ""

        ' The row tags 아침, 점심, 저녁 and 기타 pick the message text and the column prefix used in the
        ' UPDATE.
        Select Case Row
            Case hTagIndexRow("아침")
                sMeg = "아침"
                sGubun = "b"
            Case hTagIndexRow("점심")
                sMeg = "점심"
                sGubun = "l"
            Case hTagIndexRow("저녁")
                sMeg = "저녁"
                sGubun = "d"
            Case hTagIndexRow("기타")
                sMeg = "기타"
                sGubun = "k"
        End Select

        Select Case Col
            Case hTagIndex("식이")
                sMeg = "(" & sMeg & ") " & "식이를 취소하시겠습니까?"
            Case hTagIndex("보호자")
                sMeg = "(" & sMeg & ") " & "보호자식이를 취소하시겠습니까?"
        End Select

        ' Nothing changes unless the user answers Yes and then passes the permission check.
        If Msg(sMeg, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        If clsCert.Permission(usrR) = False Then Exit Sub

        ' Clears the clicked column's snapshot values. If the other column has no stored code
        ' either, the note is cleared too and the slot is marked cancelled by this user; otherwise
        ' Cancel is "0". For example, cancelling 식이 while 보호자 holds "X" keeps 보호자 "X", empties 식이
        ' and the calorie, and leaves the slot active.
        Select Case Col
            Case hTagIndex("식이")
                blR.prevGubun = ""
                blR.prevName = ""
                blR.prevCalory = ""
                blR.Cancel = 0
                If Trim(blR.prevBGubun) = "" Then
                    blR.prevBName = ""
                    blR.prevMemo = ""

                    blR.Cancel = "1"
                    blR.caUser = usrR.ID
                End If
            Case hTagIndex("보호자")
                blR.prevBGubun = ""
                blR.prevBName = ""
                blR.Cancel = 0
                If Trim(blR.prevGubun) = "" Then
                    blR.prevName = ""
                    blR.prevCalory = ""
                    blR.prevMemo = ""

                    blR.Cancel = "1"
                    blR.caUser = usrR.ID
                End If
            Case Else
                Exit Sub
        End Select

        Dim Sql As String
        ' Writes the adjusted snapshot, not the sheet cells, so unsaved edits to the row are not
        ' stored. The re-admission flag is reset to '0'.
        Sql = $" 
UPDATE besiklist SET 
  bl_{sGubun}_gubun = '{modCommon.SqlStr(blR.prevGubun)}'
, bl_{sGubun}_name = '{modCommon.SqlStr(blR.prevName)}'
, bl_{sGubun}_bgubun = '{modCommon.SqlStr(blR.prevBGubun)}'
, bl_{sGubun}_bname = '{modCommon.SqlStr(blR.prevBName)}'
, bl_{sGubun}_calory = '{modCommon.SqlStr(blR.prevCalory)}'
, bl_{sGubun}_cancel = '{modCommon.SqlStr(blR.Cancel)}'
, bl_{sGubun}_rein = '0'
, bl_{sGubun}_memo = '{modCommon.SqlStr(blR.prevMemo)}' "

        ' The canceller and time are written only when the whole slot was cancelled.
        If Trim(blR.Cancel) = "1" Then
            Sql &= $" 
, bl_{sGubun}_causer = '{modCommon.SqlStr(blR.caUser)}'
, bl_{sGubun}_cadate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
        End If
        Sql &= $"
WHERE bl_auto = {blR.Auto} "
        Call DpExecute(DbConnection, Sql, WSREC.DBDir)
        Call CsLog.Save(WSREC.DBDir, "besiklist", SaveLogKind.BesikList_Update, usrR.ID, $"AND bl_auto = {blR.Auto}")
        ' The result of the certification request is ignored here, so bl_etc10 is not updated by a
        ' cancel.
        Call clsCert.RequestE(usrR,
                              SaveLogKind.BesikList_Delete,
                              RequestKind.OTC,
                              New Cert.RequestKey(blR.Auto))
        ' Reloading shows the reverted slot and rebuilds every row's record.
        Call FoodLoad()
    End Sub

    ''' <summary>
    ''' Sets bl_etc10 to '2' for the given key once a certification request has succeeded in
    ''' btnSave_Click.
    ''' </summary>
    Private Sub BesikListCertUpdate(ByVal blAuto As Long)
        Dim Sql As String = $"
UPDATE besiklist SET
  bl_etc10 = '2'
WHERE bl_auto = {blAuto}"
        Call DpExecute(DbConnection, Sql)
    End Sub
    '재입원 색깔 설정
    Private Sub SetReInBackColorToSpread(ByVal row As Integer, value As String)
        Dim ws As SheetView = sprFood.Sheets(0)

        ' Only "1" repaints. Setting the flag back to "0" leaves the color in place until the
        ' sheet is reloaded.
        If value = "1" Then
            CellX(ws, row, "식이", row, "보호자").BackColor = ClickColor.IbwonPatient
        End If
    End Sub
    ''' <summary>
    ''' When the Tag is not a blRecord, Return Nothing gives a default record with Auto 0 and unset
    ''' strings, so callers see an unsaved, empty slot.
    ''' </summary>
    Private Function GetBlByRow(ByVal row As Integer) As blRecord
        Dim ws As SheetView = sprFood.Sheets(0)
        If TypeOf ws.Cells(row, 0).Tag IsNot blRecord Then
            Return Nothing
        End If
        Return CType(ws.Cells(row, 0).Tag, blRecord)
    End Function
    ''' <summary>
    ''' Sets the re-admission cell on every selected row that holds a code; rows with no code in
    ''' either column are skipped. Only the sheet changes here; btnSave_Click reads the cell and
    ''' stores it.
    ''' </summary>
    Private Sub SetReInToSpread(ByVal value As String)
        Dim ws As SheetView = sprFood.Sheets(0)

        Dim rows = modComSpread.GetSelectionRowList(ws)
        For Each row In rows
            Dim blR As blRecord = GetBlByRow(row)
            If blR.Gubun = "" AndAlso blR.bGubun = "" Then Continue For
            CellX(ws, row, "재입원").Value = value
            SetReInBackColorToSpread(row, value)
        Next
    End Sub

    ''' <summary>
    ''' Marks the selected rows with re-admission flag "1".
    ''' </summary>
    Private Sub 재입원등록_Click(sender As Object, e As EventArgs) Handles 재입원등록.Click
        SetReInToSpread("1")
    End Sub

    ''' <summary>
    ''' Sets the selected rows' re-admission flag to "0".
    ''' </summary>
    Private Sub 재입원등록취소_Click(sender As Object, e As EventArgs) Handles 재입원등록취소.Click
        SetReInToSpread("0")
    End Sub
End Class
