' Gives the nursing-record control its editing actions: changing, hiding or deleting grid rows;
' flagging rows as important; saving the free-text editor as a record; keyword history search; and
' registering text as a reusable bundle. Records live in the table named by NursingTable and are
' keyed by ns_auto, and no query here touches rows whose ns_dc is '1'. A record is edited in four
' steps: a double-click on the history grid calls NeyongLoad1, which loads the text into
' sprNeyong1 and stores the record in txtInfo1Ymd.Tag; nsSave1 then sees that Tag and updates the
' record instead of inserting a new one. Every change path first asks NurseCheck whether the
' current user may touch another user's record. Saves are logged through nsLogsInsertFromAuto ("A"
' for a new record, "U" for an update).
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports cspModCommon
Imports cspModCommon.modCommon

Partial Public Class frmNurseRecords
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Edits a saved record shown on sheet 1 through the batch dialog and writes both text columns
    ''' back. Rows that have no numeric nsAuto are never saved, so they are left alone. The UPDATE
    ''' runs only when the dialog reports a real change, and the grid cells are refreshed afterwards
    ''' so they match the database.
    ''' </summary>
    Private Sub nsExchange(ByVal Row As Integer)
        Dim User As String = ""
        Dim nsAuto As Double = 0
        Dim SQL As String
        Dim nsR1 As String = ""
        Dim nsR2 As String = ""

        With sprNurseRecord.Sheets(1)
            User = Trim(.Cells(Row, .Columns("User").Index).Value)

            nsAuto = 0
            If IsNumeric(Trim(.Cells(Row, .Columns("nsAuto").Index).Value)) Then
                nsAuto = CDec(.Cells(Row, .Columns("nsAuto").Index).Value)
            End If

            nsR1 = Trim(.Cells(Row, .Columns("간호문제").Index).Text)
            nsR2 = Trim(.Cells(Row, .Columns("간호활동").Index).Text)
        End With

        If nsAuto = 0 Then Return

        ' The ownership check runs before the dialog opens, so a user who may not edit this row
        ' never sees the editor.
        If NurseCheck(User) = False Then
            Msg("다른 사용자가 입력한 간호기록은 수정할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If NursingRecordInput(nsR1, nsR2) = False Then
            Return
        End If

        SQL = " UPDATE " & NursingTable & " SET "
        SQL = SQL & " ns_neyong1 = '" & SqlStr(nsR1, 0) & "', "
        SQL = SQL & " ns_neyong2 = '" & SqlStr(nsR2, 0) & "', "
        SQL = SQL & " ns_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
        SQL = SQL & " ns_upsign = '" & EMRSignAuto & "', "
        SQL = SQL & " ns_upuser = '" & CurrentUser.ID & "' "
        SQL = SQL & " WHERE ns_auto = " & nsAuto
        SQL = SQL & " AND ns_dc <> '1'"

        My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
        ' The "U" log entry is written after the UPDATE, so it is built from the row's new
        ' contents.
        nsLogsInsertFromAuto(nsAuto, "U", "ns")

        With sprNurseRecord.Sheets(1)
            .Cells(Row, .Columns("간호문제").Index).Value = nsR1
            .Cells(Row, .Columns("간호활동").Index).Value = nsR2
            ' Edited text may gain or lose lines, so the row height is recomputed to fit the new
            ' content.
            SetPreferHeight(Row, -1)
        End With
    End Sub

    ''' <summary>
    ''' Shows frmBatchNursingAdd modally, prefilled with the current texts, and returns True only
    ''' when Add was clicked and at least one trimmed text differs from what went in. Both ByRef
    ''' arguments are always overwritten with the dialog's values, even on cancel, so callers must
    ''' check the return value before using them.
    ''' </summary>
    Private Function NursingRecordInput(ByRef nsRecord1 As String, ByRef nsRecord2 As String) As Boolean
        Dim frm As New frmBatchNursingAdd()
        Dim Ret As Boolean = False

        With frm
            .Call_Form = Me
            ' The form's fields are cleared before NursingRecordInput fills them, so an unchanged
            ' value left over in the form cannot pass the comparison below.
            .nsRecord1 = ""
            .nsRecord2 = ""

            .NursingRecordInput(nsRecord1, nsRecord2)

            .ShowDialog()

            If .AddClicked = True And (Trim(nsRecord1) <> Trim(.nsRecord1) Or Trim(nsRecord2) <> Trim(.nsRecord2)) Then
                Ret = True
            End If

            nsRecord1 = .nsRecord1
            nsRecord2 = .nsRecord2
        End With

        frm.Dispose()

        Return Ret
    End Function

    ''' <summary>
    ''' Works only on sheet 0, the entry sheet, and only for users whose aDelete flag is "1".
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDelete.Click
        Dim Row As Integer = 0

        If sprNurseRecord.ActiveSheetIndex <> 0 Then Return

        If Trim(CurrentUser.aDelete) <> "1" Then
            Msg(CurrentUser.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Row = sprNurseRecord.Sheets(0).ActiveRowIndex

        Call oneDelete(Row)
    End Sub

    ''' <summary>
    ''' A row that was never saved (nsAuto 0) is removed from the grid outright. A saved row is only
    ''' hidden, so it stays in the sheet with its nsAuto. The same ownership rule as editing
    ''' applies, and a refused row shows a message.
    ''' </summary>
    Private Sub oneDelete(ByVal Row As Integer)
        Dim User As String = ""
        Dim nsAuto As Double = 0

        With sprNurseRecord.Sheets(0)
            User = Trim(.Cells(Row, .Columns("User").Index).Value)

            nsAuto = 0
            If IsNumeric(.Cells(Row, .Columns("nsAuto").Index).Value) Then
                nsAuto = .Cells(Row, .Columns("nsAuto").Index).Value
            End If
        End With

        If NurseCheck(User) = False Then
            MsgBox("다른 사용자가 입력한 간호기록은 삭제할 수 없습니다.!!")
            Exit Sub
        End If

        With sprNurseRecord.Sheets(0)
            If nsAuto = 0 Then
                .RemoveRows(Row, 1)
            Else
                .Rows(Row).Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Walks from the last row that holds data up to row 0. Going downward matters because
    ''' RemoveRows on a lower index would shift every later row up, so a forward walk would skip
    ''' rows. Each row gets its own ownership check, so rows owned by other users stay and each one
    ''' produces a message. If the sheet has no data rows, the loop does not run.
    ''' </summary>
    Private Sub mnuAllDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAllDelete.Click
        Dim Row As Integer = 0

        If sprNurseRecord.ActiveSheetIndex <> 0 Then Exit Sub
        If Trim(CurrentUser.aDelete) <> "1" Then
            Msg(CurrentUser.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        With sprNurseRecord.Sheets(0)
            Dim MaxRow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            Row = MaxRow
            While Row >= 0
                Call oneDelete(Row)
                Row = Row - 1
            End While
        End With
    End Sub

    Private Sub mnuCheck_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCheck.Click
        Dim Row As Integer = 0

        If sprNurseRecord.ActiveSheetIndex <> 0 Then Exit Sub

        With sprNurseRecord.Sheets(0)
            Row = .ActiveRowIndex
            ' "1" in the 중요 column marks the row as important, and the 시간 cell is recoloured to
            ' show it. mnuDisCheck_Click reverses both.
            .Cells(Row, .Columns("중요").Index).Value = "1"
            .Cells(Row, .Columns("시간").Index).BackColor = ColorTranslator.FromOle(8421631)
        End With
    End Sub

    Private Sub mnuDisCheck_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDisCheck.Click
        Dim Row As Integer = 0

        If sprNurseRecord.ActiveSheetIndex <> 0 Then Exit Sub

        With sprNurseRecord.Sheets(0)
            Row = .ActiveRowIndex
            .Cells(Row, .Columns("중요").Index).Value = "0"
            ' Puts back the plain colour of the time cell, RGB (192, 255, 255).
            .Cells(Row, .Columns("시간").Index).BackColor = Color.FromArgb(192, 255, 255)
        End With
    End Sub

    Private Sub btnCC_Click(sender As Object, e As EventArgs) Handles btnCC.Click
        ' The bundle list sends the chosen text through the host (IPublicMainBy.Read_Nurse), which hands it to CodeRecord.
        Dim frm As New frmNurseCode With {.Public_Main = Public_Main}
        ' The bundle list is opened modelessly and loaded after Show, so this handler returns at
        ' once.
        frm.Show()
        frm.nurseSoLoad()
    End Sub

    ''' <summary>
    ''' Registers the active row's text as a bundle through NsCodeAdd. Outside bundle-set mode, only
    ''' a click in the 간호문제 or 간호활동 column supplies text, and that text goes into Myung whichever of
    ''' the two columns it came from.
    ''' </summary>
    Private Sub mnuCodeAdd_Click(sender As Object, e As EventArgs) Handles mnuCodeAdd.Click
        Dim Myung As String = ""
        Dim Myung2 As String = ""

        If sprNurseRecord.ActiveSheetIndex <> 0 Then Exit Sub

        With sprNurseRecord.Sheets(0)
            Dim Row As Integer = .ActiveRowIndex
            ' In bundle-set mode a bundle holds the problem and the activity; otherwise the clicked cell's text.
            If BaseListR.병동.간호묶음세트사용 Then
                Myung = Trim(.Cells(Row, .Columns("간호문제").Index).Text)
                Myung2 = Trim(.Cells(Row, .Columns("간호활동").Index).Text)
            ElseIf .ActiveColumnIndex = .Columns("간호문제").Index Or .ActiveColumnIndex = .Columns("간호활동").Index Then
                Myung = Trim(.Cells(Row, .ActiveColumnIndex).Text)
            End If
        End With

        ' Nothing is registered when both texts are blank, for example when the active cell is
        ' outside the two text columns.
        If Myung = "" And Myung2 = "" Then
            Msg("묶음으로 등록할 간호기록이 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim Code As String = NsCodeAdd(Myung, Myung2, CurrentUser)
        Msg($"간호기록묶음 [{Code}]으로 등록하였습니다.", MessageBoxButtons.OK, 1, "")
    End Sub

    ''' <summary>Adds a nursing bundle (cc, gubun 07) under the next free code; its name is the first line of the text.</summary>
    Friend Shared Function NsCodeAdd(Myung As String, Myung2 As String, User As cspVarSetup.clsVarSetup.userRecord) As String
        Dim Jinchal As String = ""
        ' The station code is used only when station mode is on. In that case a user with Bu "11"
        ' and a Jinchal other than "00" gets their own Jinchal, and every other user gets "00".
        ' With station mode off, the value stays an empty string.
        If BaseListR.병동.간호묶음스테이션적용 Then Jinchal = If(User.Bu = "11" AndAlso User.Jinchal <> "00", User.Jinchal, "00")
        ' The next code is the largest numeric cc_code in group '07' plus one, left-padded with
        ' zeros to at least four digits. A maximum of 12 gives "0013", an empty group gives
        ' "0001", and a maximum of 9999 gives "10000", which is not padded because it is already
        ' longer than four digits.
        Dim Code As String = DpQueryFirst(Of String)(DbConnection, "SELECT LPAD(n, GREATEST(4, LENGTH(n)), '0') FROM (SELECT IFNULL(MAX(CAST(cc_code AS UNSIGNED)), 0) + 1 n FROM cc WHERE cc_gubun = '07') t", Nothing, WSREC.DBDir)
        ' The display name is the first line of Myung, or of Myung2 when Myung is empty, with CRs
        ' removed and cut to 50 characters. For example, "Pain\r\nGive meds" becomes "Pain".
        DpExecute(DbConnection, "INSERT INTO cc (cc_gubun, cc_code, cc_myung, cc_myung2, cc_etc1, cc_jinchal, cc_username) VALUES ('07', @Code, @Myung, @Myung2, @Name, @Jinchal, @User)",
                  New With {Code, Myung, Myung2, .Name = Strings.Left(Split(Replace(If(Myung <> "", Myung, Myung2), vbCr, ""), vbLf)(0), 50), Jinchal, .User = User.ID}, WSREC.DBDir)
        Return Code
    End Function

    Private Sub NurseRecordSearch()
        ' The search runs against whichever history grid the current OptionIndex displays, and it
        ' reports back through HistoryLoad_Keyword.
        clsKeyword.Search(CurrentRecord.Ymd,
            If(OptionIndex = 0, sprNurseRecord, sprNurseRecord1),
              New nsDelegate(AddressOf HistoryLoad_Keyword), Nothing)
    End Sub

    ''' <summary>
    ''' sDt ~eDt 기간에 해당하는 NS 리스트 데이터를 가져온다
    ''' </summary>
    Private Function GetNsListByDates(sDt As Date, eDt As Date, keywordList As List(Of String)) As List(Of cspModels.Cs2002.Ns)
        ' Builds "col LIKE '%k1%' OR col LIKE '%k2%'" from the keywords that are not blank. It
        ' returns an empty string when every keyword is blank, and the caller uses that to drop
        ' the keyword filter entirely.
        Dim makeKeywordSelect As Func(Of String, String) = Function(Col)
                                                               Dim KeywordSelect As String = ""
                                                               Dim String_Pluse As Boolean = False

                                                               For i = 0 To keywordList.Count - 1
                                                                   If Trim(keywordList(i)) = "" Then Continue For

                                                                   If String_Pluse = True Then KeywordSelect = KeywordSelect & " OR "
                                                                   KeywordSelect = KeywordSelect & Col & " LIKE '%" & SqlStr(Trim(keywordList(i))) & "%' "
                                                                   String_Pluse = True
                                                               Next

                                                               Return KeywordSelect
                                                           End Function

        Dim Ret As New List(Of cspModels.Cs2002.Ns)

        ' The span is queried in pieces, one for each range DateUtils.LoopDayRange yields (it is
        ' called with 15). Each piece is bounded by the Item1 and Item2 dates of its range.
        ' Results are appended in range order and are sorted by the caller.
        For Each rng In DateUtils.LoopDayRange(sDt, eDt, 15)
            Dim strSQL As String =
                String.Format(
                "
SELECT 
  ns_saup, ns_time, ns_neyong1, ns_neyong2, ns_ymd, ns_nurse, ns_username, 
  ns_etc4, ns_shift, ns_ntpsauto, ns_indate, ns_auto FROM 
{0} a 
WHERE ns_chart = '{1}'
AND ns_ymd >= '{2:yyyyMMdd}' 
AND ns_ymd <= '{3:yyyyMMdd}'
AND ns_dc <> '1' ",
                NursingTable, CurrentRecord.Chart, rng.Item1, rng.Item2)

            ' A record matches when any keyword occurs in either text column, giving "AND (n1 LIKE
            ' a OR n1 LIKE b OR n2 LIKE a OR n2 LIKE b)".
            If keywordList.Count > 0 AndAlso makeKeywordSelect("ns_neyong1") <> "" Then
                strSQL &= " AND (" & makeKeywordSelect("ns_neyong1")
                strSQL &= " OR " & makeKeywordSelect("ns_neyong2") & ") "
            End If

            If UCase(WSREC.Setup153) = "Y" Then
                ' When setup option 153 is "Y", the query leaves out rows whose ns_etc2 is filled
                ' in while ns_etc3 is '0'.
                strSQL &= " AND NOT ( ns_etc2 <> '' AND ns_etc3 = '0' ) "
            End If

            Dim tList As IEnumerable(Of cspModels.Cs2002.Ns) = DpQuery(Of cspModels.Cs2002.Ns)(DbConnection, strSQL, Nothing, "cs2002")
            Ret.AddRange(tList)
        Next

        Return Ret
    End Function


    ''' <summary>
    ''' Both history grids are cleared first, so a search with no hits leaves both grids empty and
    ''' HistoryKeywordSearched unchanged.
    ''' </summary>
    Private Sub HistoryLoad_Keyword(sDt As Date, eDt As Date, keywordList As List(Of String))
        sprNurseRecord.Sheets(1).RowCount = 0
        sprNurseRecord1.Sheets(0).RowCount = 0

        '키워드 검색 : 간호기록 돋보기
        Dim ret = GetNsListByDates(sDt, eDt, keywordList)

        ' Sorts newest first: by date descending, then time descending, then ns_auto descending,
        ' so records entered at the same minute show the later-inserted one first.
        ret.Sort(Function(a, b)
                     Dim r = b.Ymd.CompareTo(a.Ymd)
                     If r <> 0 Then Return r

                     r = b.Time.CompareTo(a.Time)
                     If r <> 0 Then Return r

                     Return b.Auto.CompareTo(a.Auto)
                 End Function)

        If ret.Count > 0 Then
            Select Case OptionIndex
                Case 0
                    History_SpreadDisplay(ret, keywordList)
                Case 1
                    History1_SpreadDisplay(ret, keywordList)
            End Select

            HistoryKeywordSearched = True
        End If
    End Sub

    ''' <summary>
    ''' Moves the cursor on Enter. From column 0 it prepares text editing and steps into column 1,
    ''' from column 1 or 2 it steps right, and from any other column it wraps to column 0 of the
    ''' next row.
    ''' </summary>
    Private Sub KeyEnterEvent(ByVal row As Integer, ByVal col As Integer)
        With sprNurseRecord.Sheets(0)
            Select Case col
                Case 0
                    spreadEditSetting(row, col + 1)
                    .SetActiveCell(row, col + 1)
                Case 1, 2
                    .SetActiveCell(row, col + 1)
                Case Else
                    .SetActiveCell(row + 1, 0)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' On any sheet except 0, the only key handled is Ctrl+F, which opens the keyword search. On
    ''' sheet 0, Enter, Delete, Insert and F9 each act on the active cell.
    ''' </summary>
    Private Sub sprNurseRecord_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles sprNurseRecord.KeyDown
        Dim Row As Integer = 0
        Dim Col As Integer = 0
        Dim strNeyong1 As String = ""

        If sprNurseRecord.ActiveSheetIndex <> 0 Then
            If eventArgs.Control = True And eventArgs.KeyCode = Windows.Forms.Keys.F Then
                NurseRecordSearch()
            End If

            Exit Sub
        End If

        With sprNurseRecord.Sheets(0)
            Row = .ActiveRowIndex
            Col = .ActiveColumnIndex

            Select Case eventArgs.KeyCode
                Case Windows.Forms.Keys.Enter
                    Call KeyEnterEvent(Row, Col)

                Case Windows.Forms.Keys.Delete
                    ' Delete removes a row only when pressed in column 0. In the text columns, the
                    ' key is left to the normal cell edit.
                    If Col = 0 Then
                        If Trim(CurrentUser.aDelete) <> "1" Then
                            MsgBox(CurrentUser.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MsgBoxStyle.Information, "예 시 상 사 (주)")
                            Exit Sub
                        End If

                        Call oneDelete(Row)
                    End If

                Case Windows.Forms.Keys.Insert
                    ' Insert adds a blank row at the active index, which pushes the current row
                    ' down, and stamps the new row with the current time.
                    .Rows.Add(Row, 1)
                    .Cells(Row, .Columns("시간").Index).Value = GetTime

                Case Windows.Forms.Keys.F9
                    If Col <> 1 And Col <> 2 Then Exit Sub

                    ' F9 looks up the cell text through nurseSoSeek and replaces the cell with the
                    ' result. It works only in text columns 1 and 2, and a blank cell is left
                    ' unchanged.
                    strNeyong1 = NumFormat(.Cells(Row, Col).Value)
                    If Trim(strNeyong1) = "" Then Exit Sub

                    .Cells(Row, Col).Value = nurseSoSeek(strNeyong1)
                    SetPreferHeight(Row, -1)

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Columns 1 and 2 hold free text. For them the grid stays in edit mode, the input method
    ''' switches to Hangul, and rows grow to at least 100 units tall so several lines are visible.
    ''' All other columns go back to normal selection with Alpha input.
    ''' </summary>
    Private Sub spreadEditSetting(ByVal Row As Integer, ByVal Col As Integer)
        With sprNurseRecord.Sheets(0)
            Select Case Col
                Case 1, 2
                    sprNurseRecord.EditModePermanent = True
                    sprNurseRecord.EditMode = True
                    sprNurseRecord.ImeMode = Windows.Forms.ImeMode.Hangul

                    If CInt(.Rows(Row).Height) < 100 Then
                        .Rows(Row).Height = 100
                    End If
                Case Else
                    sprNurseRecord.EditModePermanent = False
                    sprNurseRecord.EditMode = False
                    sprNurseRecord.ImeMode = Windows.Forms.ImeMode.Alpha
            End Select
        End With
    End Sub

    Private Sub nsUpdate1(nsR As NursingRecord)
    End Sub

    Private Sub btnSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSave1.Click, btnSave1Next.Click
        ' btnSave1 and btnSave1Next share this handler. The second argument is True only for the
        ' Next button, found by comparing the sender's Name late-bound, which Option Strict Off
        ' allows.
        mSave(False, eventSender.Name = btnSave1Next.Name)
    End Sub

    ''' <summary>
    ''' Saves the editor text. When txtInfo1Ymd.Tag holds a record loaded by NeyongLoad1, the save
    ''' updates that record; otherwise it inserts a new one. Checks run in this order: EMR sign,
    ''' non-empty text, patient schedule. The first one that fails returns False before anything is
    ''' written.
    ''' </summary>
    Private Function nsSave1() As Boolean
        Dim nsSW As Integer
        Dim ymd As String = CurrentRecord.Ymd
        Dim nsR As NursingRecord = New NursingRecord
        Dim nsAuto As Integer = 0
        Dim orgNeyong As String = Nothing
        Dim IsModify As Boolean

        If TypeOf txtInfo1Ymd.Tag Is NursingRecord Then
            With CType(txtInfo1Ymd.Tag, NursingRecord)
                ymd = .Ymd
                nsAuto = .Auto
                orgNeyong = .Neyong1
            End With
        End If

        If EMRSignCheck("저장", ymd, CurrentUser, EMRSIGN, EMRSignAuto, EMRSignFile) = False Then Return False

        Dim nsNeyong = GetString_sprNeyong1()
        If nsNeyong = "" Then
            Msg("저장할 내용을 입력해주세요", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        Dim time = Format(dtiTime1.Value, "HHmm")

        If PTSchedule_Check(CurrentRecord.Chart, CurrentRecord.Suname, ymd, time) = False Then Return False

        ' In VB, a String compared with "= Nothing" is also true for "". So a new record, or one
        ' whose original text was empty, always counts as modified; otherwise it counts as
        ' modified only when the text differs.
        IsModify = (orgNeyong = Nothing OrElse orgNeyong <> nsNeyong)


        nsR.Saup = CurrentRecord.Saup
        nsR.Chart = CurrentRecord.Chart
        nsR.Suname = CurrentRecord.Suname
        nsR.Ibymd = CurrentRecord.Ibymd
        nsR.Ymd = ymd
        nsR.Time = time
        nsR.Teymd = CurrentRecord.Teymd
        nsR.Yuhyung = CurrentRecord.Yuhyung
        nsR.bsCode = CurrentRecord.bsCode
        nsR.Jinchal = CurrentRecord.Jinchal
        nsR.Nurse = CurrentUser.Name
        ' The text is escaped once here. The UPDATE below concatenates it directly, and the same
        ' escaped value goes to Ns_Replace.
        nsR.Neyong1 = SqlStr(nsNeyong, 0)
        nsR.USERNAME = CurrentUser.ID
        nsR.Shift = nShift
        nsR.Etc4 = If(chkImportant1.Checked = True, "1", "")

        Dim saveKind As SaveLogKind = SaveLogKind.CertTimeModify + SaveLogKind.CertNSSave
        nsSW = 1

        If nsAuto > 0 Then
            Dim SQLs As String = " UPDATE " & NursingTable & " SET "
            SQLs = SQLs & " ns_time = '" & nsR.Time & "', "
            SQLs = SQLs & " ns_neyong1 = '" & nsR.Neyong1 & "', "
            ' NeyongLoad1 merges both stored text columns into the one editor, so on update the
            ' whole text goes to ns_neyong1 and ns_neyong2 is cleared to avoid repeating it.
            SQLs = SQLs & " ns_neyong2 = '', "
            SQLs = SQLs & " ns_etc4 = '" & nsR.Etc4 & "', "
            SQLs = SQLs & " ns_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
            SQLs = SQLs & " ns_upsign = '" & EMRSignAuto & "', "
            SQLs = SQLs & " ns_upuser = '" & CurrentUser.ID & "' "
            SQLs = SQLs & " WHERE ns_auto = " & nsAuto
            SQLs = SQLs & " AND ns_dc <> '1'"

            My_EXECUTE(DbConnection, SQLs, WSREC.DBDir)

            ' An update that changes only the time or the important flag leaves IsModify False, so
            ' it is neither logged nor certified.
            If IsModify = True Then
                nsLogsInsertFromAuto(nsAuto, "U", "ns")
            End If

            saveKind = SaveLogKind.CertTimeModify + SaveLogKind.CertNSModify
        Else
            ' Ns_Replace inserts the record and returns its new ns_auto, which the "A" log entry
            ' needs.
            nsR.Auto = Ns_Replace(nsR, nsSW, EMRSignAuto, NursingTable)
            nsLogsInsertFromAuto(nsR.Auto, "A", "ns")
        End If

        If IsModify = True Then
            CertRequest(saveKind, ymd, Nothing)
        End If

        Return True
    End Function

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel1.Click
        mCancel(False)

        ' After the edit state is cancelled, the grid is searched again so it shows the stored
        ' data.
        mSearch()
    End Sub

    ''' <summary>
    ''' Refuses only when all three conditions hold: the user's Part is not "9", the record has an
    ''' owner, and the owner differs from the current ID ignoring case. A record with a blank owner
    ''' can always be changed, and "kim" matches "KIM".
    ''' </summary>
    Private Function NurseCheck(ByVal User As String) As Boolean
        If Trim(CurrentUser.Part) <> "9" And Trim(User) <> "" And UCase(CurrentUser.ID) <> UCase(User) Then
            Return False
        End If

        Return True
    End Function

    Private Sub sprNurseRecord1_CellDoubleClick(ByVal eventSender As Object, ByVal eventArgs As CellClickEventArgs) Handles sprNurseRecord1.CellDoubleClick
        Dim Row As Integer = 0
        Dim Neyong1 As String = ""
        Dim Tag As NursingRecord = New NursingRecord

        If pnlDataSet1.Visible = False Then Exit Sub

        With eventArgs
            ' Cancelling the event stops the grid from starting its own cell edit on a
            ' double-click.
            .Cancel = True
        End With

        With sprNurseRecord1.Sheets(0)
            If .RowCount = 0 Then Exit Sub

            ' A double-click on the 간호내용 column copies that line into the editor. A double-click
            ' anywhere else acts on the whole record stored in the 일자 cell's Tag of the active
            ' row.
            If eventArgs.Column = .Columns("간호내용").Index Then
                Neyong1 = RTrim(.Cells(eventArgs.Row, .Columns("간호내용").Index).Text)
                Call LineRepeat_Neyong1(Neyong1)
            Else
                If TypeOf .Cells(.ActiveRowIndex, .Columns("일자").Index).Tag Is NursingRecord Then
                    Tag = CType(.Cells(.ActiveRowIndex, .Columns("일자").Index).Tag, NursingRecord)
                End If

                If Tag.Auto <= 0 Then Exit Sub

                ' Button 1 repeats the record (copies its text into the editor as new lines),
                ' button 2 edits it, and button 3 or closing does nothing.
                Select Case MyMsg("`" & Format(Val(Tag.Ymd), "0000년 00월 00일 ") & Strings.Left(Tag.Time, 2) & "시 " & Mid(Tag.Time, 3, 2) & "분`의 간호기록을 반복/수정 하겠습니까?",
                                  "반복", "수정", "취소", 1, "예 시 상 사 (주)")
                    Case 1
                        Row = 0
                        ' A record can span several grid rows. Every row with the same ns_auto is
                        ' appended in grid order, which rebuilds the record's full text.
                        While Row <= .RowCount - 1
                            Dim nsR = Get_nsR_ByRow(Row)

                            If Tag.Auto = nsR.Auto Then
                                Dim dTime As String = Strings.Left(Tag.Time, 2) & ":" & Mid(Tag.Time, 3, 2)
                                If IsDate(dTime) = True Then
                                    ' A repeated record takes the original time of day but today's
                                    ' date. An unparsable time leaves the picker as it was.
                                    dtiTime1.Value = Format(Date.Now, "yyyy-MM-dd ") & dTime
                                End If

                                Call LineRepeat_Neyong1(RTrim(.Cells(Row, .Columns("간호내용").Index).Text))
                            End If

                            Row = Row + 1
                        End While

                    Case 2
                        If NurseCheck(Tag.USERNAME) = False Then
                            Msg("다른 사용자가 입력한 간호기록은 수정할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                            Exit Sub
                        End If

                        Call NeyongLoad1(Tag)
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' With optRepeat1 checked, the line goes in just after the last non-blank row, or at row 0
    ''' when the editor is empty. Otherwise it is inserted at the active row and pushes that row
    ''' down. The view then scrolls so the new row sits about four rows below the top.
    ''' </summary>
    Private Sub LineRepeat_Neyong1(ByVal Neyong1 As String)
        With sprNeyong1.Sheets(0)
            Dim Row As Integer
            If optRepeat1.Checked = True Then
                Row = GetDataRow_sprNeyong1() + 1
            Else
                Row = .ActiveRowIndex
            End If
            .AddRows(Row, 1)
            .Cells(Row, .Columns("내용").Index).Value = Neyong1
            .SetActiveCell(Row + 1, .Columns("내용").Index)
            sprNeyong1.SetViewportTopRow(0, Row - 4)
            sprNeyong1.Focus()
        End With
    End Sub

    ''' <summary>
    ''' Returns the index of the last row whose 내용 is not blank, or -1 when every row is blank. It
    ''' marks where the editor's text ends.
    ''' </summary>
    Private Function GetDataRow_sprNeyong1() As Integer
        Dim Ret As Integer = -1

        With sprNeyong1.Sheets(0)
            For Row = .RowCount - 1 To 0 Step -1
                If Trim(.Cells(Row, .Columns("내용").Index).Value) <> "" Then
                    Ret = Row
                    Exit For
                End If
            Next
        End With

        Return Ret
    End Function

    ''' <summary>
    ''' Joins rows from the first non-blank row through the last one, right-trimmed, with LF. Blank
    ''' lines in between are kept, and leading and trailing blank rows are dropped. For example,
    ''' rows "", "A  ", "", "B", "" give "A\n\nB".
    ''' </summary>
    Private Function GetString_sprNeyong1() As String
        Dim nList As New List(Of String)()

        With sprNeyong1.Sheets(0)
            Dim MaxRow As Integer = GetDataRow_sprNeyong1()
            If MaxRow = -1 Then Return ""

            Dim Start As Boolean = False

            For Row As Integer = 0 To MaxRow
                Dim v1 As String = RTrim(.Cells(Row, .Columns("내용").Index).Value)

                If Trim(v1) <> "" Then
                    Start = True
                End If

                If Start = True Then
                    nList.Add(v1)
                End If
            Next
        End With

        Dim Ret = Join(nList.ToArray(), vbLf)

        Return Ret
    End Function

    ''' <summary>
    ''' Removes CRs and joins the two stored texts with one LF, skipping a blank half. "A" and "B"
    ''' give "A\nB", and "" and "B" give "B".
    ''' </summary>
    Private Function Get_Neyong1(Neyong1 As String, Neyong2 As String) As String
        Neyong1 = Replace(Neyong1, vbCr, "")
        Neyong2 = Replace(Neyong2, vbCr, "")

        Dim Ret As String = ""

        If Trim(Neyong1) = "" Then
            Ret = Neyong2
        Else
            Ret = Neyong1
            If Trim(Neyong2) <> "" Then
                Ret &= vbLf & Neyong2
            End If
        End If

        Return Ret
    End Function

    Private Sub NeyongLoad1(ByVal nsR As NursingRecord)
        ' The editor is reset to 100 blank rows first. If the record is missing or marked deleted,
        ' the editor is left empty and edit mode is not entered.
        sprNeyong1.Sheets(0).RowCount = 0
        sprNeyong1.Sheets(0).RowCount = 100

        Dim SQL As String = " SELECT ns_neyong1, ns_neyong2 FROM " & NursingTable
        SQL = SQL & " WHERE ns_auto = " & nsR.Auto
        SQL = SQL & " AND ns_dc <> '1' "

        Dim dt As DataTable = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                Dim Neyong1 As String = Trim(.Item("ns_neyong1") & "")
                Dim Neyong2 As String = Trim(.Item("ns_neyong2") & "")
                Dim ns() As String = Split(Get_Neyong1(Neyong1, Neyong2), vbLf)

                With sprNeyong1.Sheets(0)
                    ' Fifty spare rows below the loaded text leave room for more lines.
                    .RowCount = ns.Length + 50

                    For Row As Integer = 0 To UBound(ns)
                        .Cells(Row, .Columns("내용").Index).Value = ns(Row)
                    Next
                End With

                Dim dTime As String = Strings.Left(nsR.Time, 2) & ":" & Mid(nsR.Time, 3, 2)

                If IsDate(dTime) = True Then
                    ' Only the time of day is taken from the record. The picker's date part is
                    ' today.
                    dtiTime1.Value = Format(Date.Now, "yyyy-MM-dd") & " " & Format(CDate(dTime), "HH:mm")
                End If

                chkImportant1.Checked = (nsR.Etc4 = "1")

                ' Setting the Tag switches nsSave1 from inserting to updating this record. The
                ' green colours and changed labels show the edit state.
                txtInfo1Ymd.Tag = nsR
                txtInfo1Ymd.Text = "★ 수정중 ★" & vbCrLf &
                                    Format(Val(nsR.Ymd), "0000-00-00") & vbCrLf &
                                    Format(dtiTime1.Value, "HH:mm")
                txtInfo1Ymd.Border.BorderColor = Color.Green

                btnSave1.BackColor = Color.Green
                btnSave1.Text = "수정"
                btnSave1Next.BackColor = Color.Green

                btnDelete1.BackColor = Color.Green
                btnDelete1.Text = "수정삭제"
            End With
        End If
    End Sub

    ''' <summary>
    ''' On Enter with a valid date, scrolls sprHisYmd1 to the first row whose 과거일자 (its first 10
    ''' characters) is not later than the typed text, and makes that row active. The comparison is
    ''' on strings, so it follows date order only when both sides use the same zero-padded format,
    ''' and the first match is the nearest one only if the list runs newest first.
    ''' </summary>
    Private Sub mtxtPastYmd_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles mtxtPastYmd.KeyDown
        Dim Row As Integer
        Dim ymd As String

        If eventArgs.KeyCode <> Windows.Forms.Keys.Enter Then Exit Sub

        ymd = mtxtPastYmd.Text
        If IsDate(ymd) = False Then Exit Sub


        With sprHisYmd1.Sheets(0)
            Dim MaxRow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            Row = 0
            While Row <= MaxRow
                If Trim(Strings.Left(CStr(.Cells(Row, .Columns("과거일자").Index).Value), 10)) <= ymd Then
                    sprHisYmd1.SetViewportTopRow(0, Row)

                    .SetActiveCell(Row, .Columns("과거일자").Index)

                    sprHisYmd1.Focus()

                    Exit While
                End If
                Row = Row + 1
            End While
        End With
    End Sub

End Class
