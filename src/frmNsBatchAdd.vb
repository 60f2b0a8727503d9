' A Windows form that writes one nursing-record entry for several patients in one batch. pListAdd
' queues patients in sprList and keeps a NursingRecord in the Tag of each row's first cell, which
' BatchSave later collects. The entry text comes from two text boxes, or, when the first character
' of the ward's GanhoGubun setting is "1", from the one-line-per-row sprNeyong1 grid that
' CodeRecord/CodeRecord2 or typing fill. BatchSave reads the user record and EMR sign settings
' stored by BaseSetting, runs nsSave once per queued patient inside a database transaction, and
' then resets everything through mCancel.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspModCommon
Imports cspModComSpread
Imports cspVarSetup
Public Class frmNsBatchAdd
    Private GanhoGubun As String
    Private mUsrR As clsVarSetup.userRecord
    Private EMRSIGN As Integer
    Private EMRSignAuto As String
    Private EMRSignFile As String
    Private FormloadChk As Boolean
    ''' <summary>
    ''' Takes the first character of the shift combo text, so "E Evening" gives "E". Empty or
    ''' unknown text falls back to "D".
    ''' </summary>
    Private ReadOnly Property nShift As String
        Get
            Dim aResult As String = Strings.Left(cmbNShift.Text, 1)
            If aResult <> "M" AndAlso aResult <> "D" AndAlso aResult <> "E" AndAlso aResult <> "N" Then
                aResult = "D"
            End If
            Return aResult
        End Get
    End Property

    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        modComSpread.SpreadSetCursor(Me)
        ' The first character of the setting picks the layout. With "1", the grid panel takes
        ' column 0 at 100% and column 1 is collapsed to 0%. Otherwise the two text boxes split the
        ' width 50/50.
        GanhoGubun = Strings.Left(modCommon.WSREC.GanhoGubun, 1)
        tpnl.ColumnStyles(0).SizeType = SizeType.Percent
        tpnl.ColumnStyles(1).SizeType = SizeType.Percent
        If GanhoGubun = "1" Then            'GanhoGubun 1인 경우 간호문제 txtNeyong1 panel 내부 컨트롤로 변경
            txtNeyong1.Visible = False
            pnlGanho1.Visible = True
            pnlGanho1.Dock = DockStyle.Fill
            tpnl.ColumnStyles(0).Width = 100
            tpnl.ColumnStyles(1).Width = 0
        Else
            txtNeyong1.Visible = True
            pnlGanho1.Visible = False
            txtNeyong1.Dock = DockStyle.Fill
            tpnl.ColumnStyles(0).Width = 50
            tpnl.ColumnStyles(1).Width = 50
        End If
        '=====================================================================
        cmbNShift.Items.Clear()
        cmbNShift.Items.Add("M Midnight")
        cmbNShift.Items.Add("D Day")
        cmbNShift.Items.Add("E Evening")
        cmbNShift.Items.Add("N Night")
        ' This must come after the items are added, because mCancel selects index 1 ("D Day") and
        ' that index needs the list filled.
        Call mCancel()
    End Sub
    Private Sub frmNsBatchAdd_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Resize events raised during construction come before Load, so sprNeyong1_Resize ignores
        ' them until this flag is set.
        FormloadChk = True
    End Sub
    ''' <summary>
    ''' Clears the patient list and the content. The grid is emptied and then regrown to 100 blank
    ''' rows, so no old cell values survive the reset.
    ''' </summary>
    Public Sub mCancel()
        sprList.Sheets(0).RowCount = 0
        sprNeyong1.Sheets(0).RowCount = 0
        sprNeyong1.Sheets(0).RowCount = 100
        txtNeyong1.Text = ""
        txtNeyong2.Text = ""
        dtiTime.Value = Date.Now
        cmbNShift.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Ends by calling mCancel, so calling it again also discards any queued patients and typed
    ''' content.
    ''' </summary>
    Public Sub BaseSetting(usrR As clsVarSetup.userRecord, tEMRSIGN As Integer, tEMRSignAuto As String, tEMRSignFile As String)
        mUsrR = usrR
        EMRSIGN = tEMRSIGN
        EMRSignAuto = tEMRSignAuto
        EMRSignFile = tEMRSignFile
        mCancel()
    End Sub
    ''' <summary>
    ''' In grid mode the string is split on line feeds and each piece becomes a newly inserted row;
    ''' Chk is ignored. In text mode Chk "1" or "2" picks the box and clears the other, and any
    ''' other value changes nothing.
    ''' </summary>
    Public Sub CodeRecord(Chk As String, NurseString As String)
        If GanhoGubun = "1" Then            'GanhoGubun 1인 경우 간호문제 txtNeyong1 panel 내부 컨트롤로 변경
            Dim words() As String = Split(NurseString, vbLf)
            Dim sSheet As SheetView = sprNeyong1.Sheets(0)
            Dim aRow As Integer
            ' Repeat mode appends after the last non-empty row, so last content at row 4 inserts
            ' at 5 and an empty grid inserts at -1+1=0. Otherwise the rows are inserted at the
            ' active row.
            If optRepeat1.Checked = True Then
                aRow = GetDataRow_sprNeyong1() + 1
            Else
                aRow = sSheet.ActiveRowIndex
            End If

            ' ActiveRowIndex is -1 when no cell is active.
            If aRow = -1 Then aRow = 0
            If aRow >= sSheet.RowCount Then sSheet.RowCount += 50
            ' AddRows shifts existing rows down, so three lines inserted at row 5 move the old row
            ' 5 to row 8 and keep its text.
            sSheet.AddRows(aRow, words.Length)
            For i As Integer = 0 To UBound(words)
                sSheet.Cells(aRow, sSheet.Columns("내용").Index).Value = words(i)
                aRow += 1
            Next
            sSheet = Nothing
        Else
            Select Case Chk
                Case "1"
                    txtNeyong1.Text = NurseString
                    txtNeyong2.Text = ""

                Case "2"
                    txtNeyong2.Text = NurseString
                    txtNeyong1.Text = ""

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Works like CodeRecord with two strings. The second string is split only when it is
    ''' non-empty, because Split of an empty string yields one empty element and would add a blank
    ''' row. In text mode both boxes are set directly and Chk is ignored.
    ''' </summary>
    Public Sub CodeRecord2(Chk As String, NurseString1 As String, NurseString2 As String)
        If GanhoGubun = "1" Then            'GanhoGubun 1인 경우 간호문제 txtNeyong1 panel 내부 컨트롤로 변경
            Dim words1() As String = Split(NurseString1, vbLf)
            Dim words2() As String = {}
            If NurseString2 <> "" Then
                words2 = Split(NurseString2, vbLf)
            End If
            Dim sSheet As SheetView = sprNeyong1.Sheets(0)
            Dim aRow As Integer
            If optRepeat1.Checked = True Then
                aRow = GetDataRow_sprNeyong1() + 1
            Else
                aRow = sSheet.ActiveRowIndex
            End If

            If aRow = -1 Then aRow = 0
            If aRow >= sSheet.RowCount Then sSheet.RowCount += 50
            sSheet.AddRows(aRow, words1.Length + words2.Length)
            For i As Integer = 0 To UBound(words1)
                sSheet.Cells(aRow, sSheet.Columns("내용").Index).Value = words1(i)
                aRow += 1
            Next
            For i As Integer = 0 To UBound(words2)
                CellX(sSheet, aRow, "내용").Value = words2(i)
                aRow += 1
            Next
            sSheet = Nothing
        Else
            txtNeyong1.Text = NurseString1
            txtNeyong2.Text = NurseString2
        End If
    End Sub

    ''' <summary>
    ''' A chart number already in the list (compared after trimming) is skipped silently. Otherwise
    ''' the row goes right after the last row holding data: with rows 0–2 filled, arow is 3 and
    ''' RowCount becomes 4, which also drops any blank rows after it.
    ''' </summary>
    Public Sub pListAdd(Saup As String, Ymd As String, Chart As String, Suname As String, Yuhyung As String, Jinchal As String, Sex As String, Nai As String, Ibymd As String, Teymd As String, Bscode As String)
        Dim pNSR As New modEMRWardRecord.NursingRecord()
        With pNSR
            .Saup = Saup
            .Chart = Chart
            .Suname = Suname
            .Yuhyung = Yuhyung
            .Jinchal = Jinchal
            .Sex = Sex
            .Age = Nai
            .Ibymd = Ibymd
            .Teymd = Teymd
            .bsCode = Bscode
            .Ymd = Ymd
        End With

        Dim tSheet As SheetView = sprList.Sheets(0)
        Dim arow As Integer

        With tSheet
            For arow = 0 To .RowCount - 1
                If pNSR.Chart = Trim(.Cells(arow, .Columns("차트번호").Index).Value) Then Exit Sub
            Next
            arow = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

            .RowCount = arow + 1
            .Cells(arow, 0).Tag = pNSR
            .Cells(arow, .Columns("병실").Index).Value = pNSR.bsCode
            .Cells(arow, .Columns("차트번호").Index).Value = pNSR.Chart
            .Cells(arow, .Columns("수진자명").Index).Value = pNSR.Suname
            .Cells(arow, .Columns("유형").Index).Value = pNSR.Yuhyung
            .Cells(arow, .Columns("성별").Index).Value = pNSR.Sex
            .Cells(arow, .Columns("나이").Index).Value = pNSR.Age
            .Cells(arow, .Columns("입원일자").Index).Value = pNSR.Ibymd
        End With
        tSheet = Nothing
    End Sub
    ''' <summary>
    ''' Scans upward and returns the index of the last row whose trimmed 내용 is non-blank, or -1 when
    ''' every row is blank.
    ''' </summary>
    Private Function GetDataRow_sprNeyong1() As Integer
        Dim sSheet As SheetView = sprNeyong1.Sheets(0)
        Dim result As Integer = -1

        For i As Integer = sSheet.RowCount - 1 To 0 Step -1
            If Trim(sSheet.Cells(i, sSheet.Columns("내용").Index).Value) <> "" Then
                result = i
                Exit For
            End If
        Next

        Return result
    End Function
    '----------------------------------------------------------------------------------------------------------------------
    Private Function GetString_sprNeyong1() As String
        ' Joins grid rows with line feeds, right-trimming each one. Rows after the last non-blank
        ' row are excluded.
        Dim words As New List(Of String)
        Dim sSheet As SheetView = sprNeyong1.Sheets(0)

        Dim aEndRow As Integer = GetDataRow_sprNeyong1()
        If aEndRow = -1 Then Return ""

        ' The flag turns on at the first non-blank row and stays on, so leading blank rows are
        ' dropped while blank rows in between are kept. For example, rows "", "a", "", "b" give
        ' "a", "", "b" joined by line feeds.
        Dim emptyFlag As Boolean = False


        For i As Integer = 0 To aEndRow
            Dim s As String = RTrim(sSheet.Cells(i, sSheet.Columns("내용").Index).Value)

            If Trim(s) <> "" Then emptyFlag = True

            If emptyFlag Then
                words.Add(s)
            End If
        Next
        sSheet = Nothing
        Return Join(words.ToArray, vbLf)

    End Function
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' BatchSave runs inside a transaction on the common connection, so the saves of every
        ' patient in one click share it.
        Transaction(modCommon.DbConnection, AddressOf BatchSave)
    End Sub
    ''' <summary>
    ''' Checks run in order: at least one queued patient, then insert permission ("1" in aInsert),
    ''' then non-blank content; each failure shows a message and stops before anything is saved.
    ''' </summary>
    Private Sub BatchSave()
        Dim list As New List(Of modEMRWardRecord.NursingRecord)
        Dim sSheet As SheetView = sprList.Sheets(0)

        For i As Integer = 0 To sSheet.RowCount - 1
            If TypeOf (sSheet.Cells(i, 0).Tag) Is modEMRWardRecord.NursingRecord Then
                list.Add(sSheet.Cells(i, 0).Tag)
            End If
        Next
        sSheet = Nothing

        If list.Count = 0 Then
            Msg("간호기록을 입력할 환자를 선택하세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If Trim(mUsrR.aInsert) <> "1" Then
            Msg(mUsrR.Name + "님은 `입력`권한이 없습니다.!!" + vbCrLf + vbCrLf + "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        Dim neyong1 As String = Nothing
        Dim neyong2 As String = Nothing

        ' Grid mode needs non-empty grid text and leaves neyong2 as Nothing. Text mode needs at
        ' least one of the two boxes to be non-blank.
        If GanhoGubun = "1" Then            'GanhoGubun 1인 경우 간호문제 txtNeyong1 panel 내부 컨트롤로 변경
            neyong1 = GetString_sprNeyong1()
            If neyong1 = "" Then
                Msg("저장할 내용을 입력해주세요", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
        Else
            neyong1 = RTrim(txtNeyong1.Text)
            neyong2 = RTrim(txtNeyong2.Text)

            If Trim(neyong1) = "" And Trim(neyong2) = "" Then
                Msg("저장할 내용을 입력해주세요", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
        End If

        ' Each patient is saved with its own Ymd from pListAdd. nsSave's Boolean result is not
        ' inspected, so the loop goes on to the next patient.
        For i As Integer = 0 To list.Count - 1
            nsSave(list(i), list(i).Ymd, neyong1, neyong2)
        Next

        DevComponents.DotNetBar.ToastNotification.Show(Me, "저장되었습니다.", DevComponents.DotNetBar.eToastPosition.MiddleCenter)
        mCancel()

    End Sub
    Private Function nsSave(nsR As modEMRWardRecord.NursingRecord, Ymd As String, neyong1 As String, neyong2 As String) As Boolean
        ' One time from dtiTime is used for every patient in the batch; 14:05 becomes "1405".
        Dim sTime As String = Format(dtiTime.Value, "HHmm")

        ' The EMR sign check and the schedule check both run before any field is set, and a
        ' failure of either returns False with nothing written.
        If frmNurseRecords.EMRSignCheck("저장", Ymd, mUsrR, EMRSIGN, EMRSignAuto, EMRSignFile) = False Then
            Return False
        End If

        If frmNurseRecords.PTSchedule_Check(nsR.Chart, nsR.Suname, Ymd, sTime) = False Then
            Return False
        End If
        Dim iAuto As Integer = 0


        '----------------------------------------------------------------------------------------------------------------------------------------------
        nsR.Neyong1 = neyong1
        nsR.Neyong2 = neyong2
        nsR.Time = sTime
        nsR.Nurse = mUsrR.Name
        nsR.USERNAME = mUsrR.ID
        nsR.Shift = nShift
        nsR.Etc1 = sTime
        ' Etc4 is "1" when the important box is checked and "" otherwise.
        nsR.Etc4 = IIf(chkImportant1.Checked, "1", "")

        ' In grid mode the whole entry is in Neyong1 and Neyong2 is forced empty; both pass
        ' through SqlStr before saving.
        If GanhoGubun = "1" Then            'GanhoGubun 1인 경우 간호문제 txtNeyong1 panel 내부 컨트롤로 변경
            nsR.Neyong1 = SqlStr(nsR.Neyong1, 0)
            nsR.Neyong2 = ""
        Else
            nsR.Neyong1 = SqlStr(nsR.Neyong1, 0)
            nsR.Neyong2 = SqlStr(nsR.Neyong2, 0)
        End If


        iAuto += 1
        Dim kind As SaveLogKind = SaveLogKind.입력
        ' When Setup30 is "Y", any existing non-discontinued entry for the same chart and date
        ' switches the log kind from 입력 to 수정.
        If WSREC.Setup30 = "Y" Then
            If NsData.GetList("1", $"AND ns_chart = '{nsR.Chart}' AND ns_ymd = '{nsR.Ymd}' AND ns_dc <> '1' ", False).Count > 0 Then
                kind = SaveLogKind.수정
            End If
        End If

        ' Auto must be set here first, because the log insert and the certificate request that
        ' follow use this record.
        nsR.Auto = frmNurseRecords.Ns_Replace(nsR, iAuto, EMRSignAuto, "ns")
        modEMRWardRecord.nsLogsInsertFromAuto(nsR.Auto, "A", "ns")
        clsCert.RequestE(mUsrR, kind, RequestKind.수정, New Cert.RequestKey(nsR.Chart, nsR.Ymd) With {.suname = nsR.Suname, .sex = nsR.Sex, .age = nsR.Age, .bsCode = nsR.bsCode}, Nothing, Nothing)
        Return True
    End Function

    ''' <summary>
    ''' Delete removes the active patient row; an empty sheet is left alone.
    ''' </summary>
    Private Sub sprList_KeyDown(sender As Object, e As KeyEventArgs) Handles sprList.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim tSheet As SheetView = sprList.Sheets(0)
            If tSheet.RowCount = 0 Then Exit Sub
            tSheet.RemoveRows(tSheet.ActiveRowIndex, 1)
            tSheet = Nothing
        End If
    End Sub

    Private Sub btnListClear_Click(sender As Object, e As EventArgs) Handles btnListClear.Click
        sprList.Sheets(0).RowCount = 0
    End Sub

    ''' <summary>
    ''' After load, widens 내용 to the control width minus the vertical scrollbar and the row header.
    ''' The width is left unchanged when the control is not wider than the header.
    ''' </summary>
    Private Sub sprNeyong1_Resize(sender As Object, e As EventArgs) Handles sprNeyong1.Resize
        If (FormloadChk = False) Then
            Exit Sub
        End If

        With sprNeyong1.Sheets(0)
            Dim intRowH As Integer = CType(.RowHeader.Columns(0).Width, Integer)    '행 헤더 넓이
            Dim intSpW As Integer = sprNeyong1.Width - sprNeyong1.VerticalScrollBar.Size.Width
            If intSpW > intRowH Then
                .Columns("내용").Width = CType(intSpW - intRowH, Single)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Enter moves to the next row and adds 10 rows at the end. Delete removes the active row and
    ''' adds one back, keeping the row count. Insert adds a blank row at the active row, or at row 0
    ''' when none is active.
    ''' </summary>
    Private Sub sprNeyong1_DialogKey(sender As Object, e As FarPoint.Win.Spread.DialogKeyEventArgs) Handles sprNeyong1.DialogKey
        With sprNeyong1.Sheets(0)
            Select Case e.KeyCode
                Case Keys.Enter
                    Dim nRow As Integer = .ActiveRowIndex + 1
                    If nRow >= .RowCount Then
                        .RowCount += 10
                    End If
                    .SetActiveCell(nRow, .Columns("내용").Index)
                Case Keys.Delete     '선택된 행번호에 해당하는 행 삭제
                    If .RowCount = 0 Then Exit Sub
                    .RemoveRows(.ActiveRowIndex, 1)
                    .RowCount += 1
                Case Keys.Insert    '선택된 행번호에 해당하는 행 삽입
                    Dim nRow As Integer = .ActiveRowIndex
                    If nRow = -1 Then nRow = 0
                    .AddRows(nRow, 1)
            End Select
        End With
    End Sub

End Class
