' Edits a '/'-delimited list of pharmacopuncture entries held in JunyongMyung, and keeps a
' reusable preset list in baselist rows whose bl_gubun is '약침술'. The caller sets JunyongMyung, ID
' and CalYmd before showing the form. Load formats the entry grid, fills the preset grid, and
' splits the incoming string into entry rows. Presets are copied into entries by double-click,
' saved from a row's button cell, or deleted by key or menu. Register rebuilds the string from the
' grid and Cancel clears it. CalYmd against the cutoff decides whether each entry has 4 fields
' (with the dispensary code) or 3.
Imports cspModCommon
Imports cspModComSpread

Public Class frmJunYongName

    ''' <summary>
    ''' JunyongMyung is both input and result. ID is stored as bl_user on saved presets. CalYmd is
    ''' compared to the cutoff as a string, which orders correctly only when both are digit strings
    ''' of the same width.
    ''' </summary>
    Public JunyongMyung, ID, CalYmd As String
    Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        SpreadSetCursor(Me)
    End Sub

    ''' <summary>
    ''' sv1 is the preset grid and sv2 is the entry grid. Each access rereads ActiveSheet rather
    ''' than caching it.
    ''' </summary>
    Private ReadOnly Property sv1 As FarPoint.Win.Spread.SheetView
        Get
            Return sprJY.ActiveSheet
        End Get
    End Property

    Private ReadOnly Property sv2 As FarPoint.Win.Spread.SheetView
        Get
            Return sprList.ActiveSheet
        End Get
    End Property

    Private Sub SetSpread()

        With sv2
            ' Before the cutoff the code column is hidden and the form is narrowed by 105 pixels
            ' to match.
            If CalYmd < "20250428" Then    '2025년 5월1일부터 조제탕전실 기호 등록 사용
                .Columns("조제탕전실기호").Visible = False
                Me.Size = New Size(797, 344)
            Else
                .Columns("조제탕전실기호").Visible = True
                Me.Size = New Size(902, 344)
            End If

            ' The number cell type is applied whether or not the column is visible. Its 0 to
            ' 99999999 range with no decimals limits entries to whole numbers of at most 8 digits,
            ' and the length checks elsewhere catch shorter ones.
            Dim Idx As Integer = .Columns("조제탕전실기호").Index
            Dim cell8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
            cell8.MaximumValue = 99999999
            cell8.MinimumValue = 0
            cell8.DecimalPlaces = 0
            cell8.SpinButton = False
            .Columns(Idx).CellType = cell8
        End With

    End Sub

    Private Sub btnReg_Click(sender As Object, e As EventArgs) Handles btnReg.Click

        Dim JMList As New List(Of String)
        With sv2
            If CalYmd >= "20250428" Then    '2025년 5월1일부터 조제탕전실 기호 등록 사용
                For i As Integer = 0 To .RowCount - 1
                    ' Row 0 always starts the string, replacing the caller's value, and later rows
                    ' are appended only if their 약침액명 is not empty. For example, rows (12345678,
                    ' A, knee, 2) and (nothing, B, arm, 1) give "12345678/A/knee/2//B/arm/1", 8
                    ' fields that ListLoad reads back as two 4-field rows.
                    If i = 0 Then
                        If CellX(sv2, i, "조제탕전실기호").Value IsNot Nothing AndAlso Len(CellX(sv2, i, "조제탕전실기호").Value.ToString.Trim) < 8 Then
                            If Msg("조제탕전실기호는 8자리 숫자로 입력 해야합니다. 그냥 등록하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                                Exit Sub
                            End If
                        ElseIf CellX(sv2, i, "조제탕전실기호").Value Is Nothing AndAlso Msg("조제탕전실기호는 8자리 숫자로 입력 해야합니다. 그냥 등록하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                            Exit Sub
                        End If

                        JunyongMyung = CellX(sv2, i, "조제탕전실기호").Value & "/" & CellX(sv2, i, "약침액명").Value & "/" & CellX(sv2, i, "시술부위").Value & "/" & CellX(sv2, i, "시술용량").Value
                    ElseIf i > 0 And CellX(sv2, i, "약침액명").Value <> "" Then
                        If CellX(sv2, i, "조제탕전실기호").Value IsNot Nothing AndAlso Len(CellX(sv2, i, "조제탕전실기호").Value.ToString.Trim) < 8 Then
                            If Msg("조제탕전실기호는 8자리 숫자로 입력 해야합니다. 그냥 등록하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                                Exit Sub
                            End If
                        ElseIf CellX(sv2, i, "조제탕전실기호").Value Is Nothing AndAlso Msg("조제탕전실기호는 8자리 숫자로 입력 해야합니다. 그냥 등록하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                            Exit Sub
                        End If
                        JunyongMyung += "/" & CellX(sv2, i, "조제탕전실기호").Value & "/" & CellX(sv2, i, "약침액명").Value & "/" & CellX(sv2, i, "시술부위").Value & "/" & CellX(sv2, i, "시술용량").Value
                    End If
                Next
            Else
                ' Before the cutoff each row contributes 3 fields, so two rows give 6 fields.
                For i As Integer = 0 To .RowCount - 1
                    If i = 0 Then
                        JunyongMyung = CellX(sv2, i, "약침액명").Value & "/" & CellX(sv2, i, "시술부위").Value & "/" & CellX(sv2, i, "시술용량").Value
                    ElseIf i > 0 And CellX(sv2, i, "약침액명").Value <> "" Then
                        JunyongMyung += "/" & CellX(sv2, i, "약침액명").Value & "/" & CellX(sv2, i, "시술부위").Value & "/" & CellX(sv2, i, "시술용량").Value
                    End If
                Next
            End If

        End With
        ' JunyongMyung stays readable by the caller after Dispose. btnCancel clears it first so
        ' the caller sees "". Closed first: a modal form only disposed leaves its owner disabled under Mono.
        Me.Close() : Me.Dispose()

    End Sub

    ''' <summary>
    ''' Returns True on the first stored bl_myung that exactly equals any candidate string. An empty
    ''' table or an empty list gives False.
    ''' </summary>
    Private Function JMDuplicateChk(ByVal JMList As List(Of String)) As Boolean
        Dim sql As String = " SELECT bl_myung FROM baselist WHERE bl_gubun = '약침술' "
        Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If dt.Rows.Count <> 0 Then
            For Each Row As DataRow In dt.Rows
                For i As Integer = 0 To JMList.Count - 1
                    If Row("bl_myung") = JMList(i) Then
                        Return True
                    End If
                Next
            Next
        End If
        Return False
    End Function

    Private Sub JYListLoad()
        Dim i As Integer = 0
        ' Casting bl_code to a number sorts "10" after "9" instead of between "1" and "2".
        Dim sql As String = " SELECT bl_code, bl_myung FROM baselist where bl_gubun = '약침술' ORDER BY CAST(bl_code AS SIGNED) "
        Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If dt.Rows.Count <> 0 Then
            With sv1
                ' Setting RowCount to 0 first discards every old cell before the grid is resized
                ' to the result.
                .RowCount = 0
                .RowCount = dt.Rows.Count
                For Each row As DataRow In dt.Rows
                    CellX(sv1, i, "준용명칭").Value = row("bl_myung")
                    CellX(sv1, i, "Code").Value = row("bl_code")
                    i += 1
                Next
            End With
        Else
            sv1.RowCount = 0
        End If
    End Sub

    Private Sub JMReg(ByVal JMList As List(Of String))
        Dim sql, Code As String
        For i As Integer = 0 To JMList.Count - 1
            ' The max code is re-queried before each insert, so each item sees the one written
            ' just before it. With stored codes 3 and 7 the next is 8, and with none IFNULL yields
            ' 0, so the first is 1.
            Code = JMmaxCodeSeek()
            ' Every text value goes through SqlText before being placed inside the quoted
            ' literals.
            sql = String.Format(" REPLACE INTO baselist (bl_gubun, bl_code, bl_myung, bl_user, bl_etc1, bl_etc2, bl_etc3, bl_etc4, bl_etc5, bl_blob, bl_encdata)
             VALUES ('약침술', '{0}', '{1}', '{2}', '', '', '', '', '', '', '') ", SqlText(Code), SqlText(JMList.Item(i)), SqlText(ID))
            My_EXECUTE(DbConnection, sql, WSREC.DBDir)
        Next
    End Sub

    ''' <summary>
    ''' Backslashes are doubled because MySQL-style literals treat them as escapes, and quotes are
    ''' doubled to stay inside the literal. For example, O'Neil becomes O''Neil and a\b becomes
    ''' a\\b. Nothing becomes "".
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Function JMmaxCodeSeek() As Integer
        Dim maxCode As Integer
        Dim sql As String = " SELECT IFNULL(MAX(CAST(bl_code AS SIGNED)), 0) AS maxcode FROM baselist WHERE bl_gubun = '약침술' "
        Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If dt.Rows.Count <> 0 Then
            maxCode = Val(dt.Rows(0)("maxcode")) + 1
        Else
            maxCode = 0
        End If
        Return maxCode
    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close() : Me.Dispose()
    End Sub

    Private Sub sprList_KeyDown(sender As Object, e As KeyEventArgs) Handles sprList.KeyDown
        ' Enter steps through code, 약침액명, 시술부위 and 시술용량, then wraps to the next row's code column.
        ' On the last row it stays put.
        If e.KeyCode = Keys.Enter Then
            With sprList.Sheets(0)
                If .ActiveColumnIndex = .Columns("조제탕전실기호").Index Then
                    .SetActiveCell(.ActiveRowIndex, .Columns("약침액명").Index)
                ElseIf .ActiveColumnIndex = .Columns("약침액명").Index Then
                    .SetActiveCell(.ActiveRowIndex, .Columns("시술부위").Index)
                ElseIf .ActiveColumnIndex = .Columns("시술부위").Index Then
                    .SetActiveCell(.ActiveRowIndex, .Columns("시술용량").Index)
                ElseIf .ActiveColumnIndex = .Columns("시술용량").Index AndAlso .ActiveRowIndex < .RowCount - 1 Then
                    .SetActiveCell(.ActiveRowIndex + 1, .Columns("조제탕전실기호").Index)
                End If

            End With

        ElseIf e.KeyCode = Keys.Delete Then
            With sv2
                .Rows(.ActiveRowIndex).Remove()
            End With
        End If
    End Sub

    Private Sub frmJunYongName_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' JunyongMyung and CalYmd must already be set by the caller, because ListLoad and
        ' SetSpread read them here.
        SetSpread()
        JYListLoad()
        ListLoad(JunyongMyung)
    End Sub

    ''' <summary>
    ''' The parameter shadows the field. An empty string, or one with no '/', leaves the grid
    ''' untouched.
    ''' </summary>
    Private Sub ListLoad(ByVal JunyongMyung As String)
        Dim iLoc = 0
        If JunyongMyung = "" Then Exit Sub
        Dim arr() As String = JunyongMyung.Split("/")
        Dim j As Integer = 0

        If arr.Count > 1 Then
            With sprList.Sheets(0)
                ' A field count divisible by 4 is read as rows with a dispensary code, and
                ' anything else as 3-field rows. A count divisible by both (e.g. 12) follows
                ' CalYmd.
                If arr.Count Mod 4 = 0 AndAlso (arr.Count Mod 3 <> 0 OrElse CalYmd >= "20250428") Then
                    ' Each pass consumes 4 fields into one row. Because the count is a multiple of
                    ' 4 the index never runs past the array, so 8 fields give rows 0 and 1.
                    For i As Integer = 0 To arr.Count - 1 Step 4
                        CellX(sv2, j, "조제탕전실기호").Value = arr(iLoc)
                        iLoc += 1
                        CellX(sv2, j, "약침액명").Value = arr(iLoc)
                        iLoc += 1
                        CellX(sv2, j, "시술부위").Value = arr(iLoc)
                        iLoc += 1
                        CellX(sv2, j, "시술용량").Value = arr(iLoc)
                        iLoc += 1
                        j += 1
                    Next
                Else
                    ' The loop bound Count-3 stops before a trailing partial group. For example, 7
                    ' fields give i = 0 and 3, so two rows are filled and the last field is
                    ' ignored.
                    For i As Integer = 0 To arr.Count - 3 Step 3
                        CellX(sv2, j, "약침액명").Value = arr(iLoc)
                        iLoc += 1
                        CellX(sv2, j, "시술부위").Value = arr(iLoc)
                        iLoc += 1
                        CellX(sv2, j, "시술용량").Value = arr(iLoc)
                        iLoc += 1
                        j += 1
                    Next
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' A 3-part preset fills the three name columns, and any other count is read as 4 parts
    ''' starting with the code. The target is the first row with an empty 약침액명. If none is empty,
    ''' iRow keeps its default of 0 and row 0 is overwritten.
    ''' </summary>
    Private Sub sprJY_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprJY.CellDoubleClick
        With sv1
            Dim Preset As String = CellX(sv1, e.Row, "준용명칭").Value
            Dim arr() As String = Split(Preset, "/")
            Dim iRow As Integer
            With sv2
                If arr.Count = 3 Then
                    For i As Integer = 0 To .RowCount - 1
                        If CellX(sv2, i, "약침액명").Value = "" Then
                            iRow = i
                            Exit For
                        End If
                    Next
                    CellX(sv2, iRow, "약침액명").Value = arr(0)
                    CellX(sv2, iRow, "시술부위").Value = arr(1)
                    CellX(sv2, iRow, "시술용량").Value = arr(2)
                Else
                    For i As Integer = 0 To .RowCount - 1
                        If CellX(sv2, i, "약침액명").Value = "" Then
                            iRow = i
                            Exit For
                        End If
                    Next
                    CellX(sv2, iRow, "조제탕전실기호").Value = arr(0)
                    CellX(sv2, iRow, "약침액명").Value = arr(1)
                    CellX(sv2, iRow, "시술부위").Value = arr(2)
                    CellX(sv2, iRow, "시술용량").Value = arr(3)

                End If
            End With
        End With
    End Sub

    ''' <summary>
    ''' Deletes by Code, not by name, then reloads so the grid matches the table.
    ''' </summary>
    Private Sub 준용명칭삭제ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 준용명칭삭제ToolStripMenuItem.Click
        With sv1
            Dim JunyongMyung As String = CellX(sv1, .ActiveRowIndex, "준용명칭").Value
            Dim Code As String = CellX(sv1, .ActiveRowIndex, "Code").Value
            JYDel(Code)
            JYListLoad()
        End With
    End Sub

    Private Sub JYDel(ByVal Code As String)
        Dim sql As String = String.Format(" DELETE FROM baselist WHERE bl_gubun = '약침술' AND bl_code = '{0}' ", SqlText(Code))
        My_EXECUTE(DbConnection, sql, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' The reload runs after every key press, not only after Delete.
    ''' </summary>
    Private Sub sprJY_KeyDown(sender As Object, e As KeyEventArgs) Handles sprJY.KeyDown
        With sv1
            Dim Code As String
            If e.KeyCode = Keys.Delete Then
                Code = CellX(sv1, .ActiveRowIndex, "Code").Value
                JYDel(Code)
            End If
        End With
        JYListLoad()
    End Sub

    Private Sub 줄삭제ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 줄삭제ToolStripMenuItem.Click
        With sv2
            .Rows(.ActiveRowIndex).Remove()
        End With
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' The value is cleared before closing, so the caller reads "" after a cancel.
        JunyongMyung = ""
        Me.Close() : Me.Dispose()
    End Sub

    ''' <summary>
    ''' Saves only the row whose button was clicked as a preset. After the cutoff, a short code
    ''' prompts to continue. An empty code prompts to save without it, yet the string keeps an empty
    ''' first field, so "/A/knee/2" still has 4 parts when later double-clicked.
    ''' </summary>
    Private Sub sprList_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprList.ButtonClicked
        Dim JMList As New List(Of String)
        Dim JMvalue As String = ""
        With sv2
            If CalYmd >= "20250428" Then    '2025년 5월1일부터 조제탕전실 기호 등록 사용
                If Trim(CStr(CellX(sv2, e.Row, "조제탕전실기호").Value) & "") <> "" Then
                    If Len(CellX(sv2, e.Row, "조제탕전실기호").Value.ToString.Trim) < 8 Then
                        If Msg("조제탕전실기호는 8자리 숫자로 입력해야합니다. 그냥 저장하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                            Exit Sub
                        End If
                    End If

                    JMvalue = CellX(sv2, e.Row, "조제탕전실기호").Value & "/" & CellX(sv2, e.Row, "약침액명").Value & "/" & CellX(sv2, e.Row, "시술부위").Value & "/" & CellX(sv2, e.Row, "시술용량").Value
                    JMList.Add(JMvalue)
                Else
                    If Msg("조제탕전실기호를 제외하고 저장하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                        Exit Sub
                    Else
                        JMvalue = CellX(sv2, e.Row, "조제탕전실기호").Value & "/" & CellX(sv2, e.Row, "약침액명").Value & "/" & CellX(sv2, e.Row, "시술부위").Value & "/" & CellX(sv2, e.Row, "시술용량").Value
                        JMList.Add(JMvalue)
                    End If
                End If

            Else
                ' Before the cutoff a row with an empty 약침액명 adds nothing. The empty list then
                ' passes the duplicate check and JMReg inserts nothing.
                If CellX(sv2, e.Row, "약침액명").Value <> "" Then
                    JMvalue = CellX(sv2, e.Row, "약침액명").Value & "/" & CellX(sv2, e.Row, "시술부위").Value & "/" & CellX(sv2, e.Row, "시술용량").Value
                    JMList.Add(JMvalue)
                End If
            End If
        End With

        ' A single duplicate blocks the whole save, and nothing is written.
        If JMDuplicateChk(JMList) = True Then
            Msg("저장되어 있는 중복된 준용명칭이 있습니다. 다시 설정하세요", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        JMReg(JMList)

        JYListLoad()
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        With sv2
            ' Clearing to 0 and then restoring 500 rows gives a fresh blank entry grid of fixed
            ' size.
            .RowCount = 0
            .RowCount = 500
        End With
    End Sub

End Class
