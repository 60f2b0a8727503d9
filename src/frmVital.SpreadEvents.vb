' Handles deleting vital-sign data and the grid events of the vital sign entry form. NsDelete
' removes a day's record through VsRepository, then blanks every temperature, pulse, respiration,
' blood pressure, glucose and time slot of the matching nstpr row. A right-click on sprVital or
' sprVitalHis stores that grid in CellContextMenu.Tag, which 줄삭제_Click reads to choose the grid
' and record to remove. Double-clicking a history row either copies its values into the first
' empty sprVital row or puts lblDay into edit mode with the row's date, which sprVital_EnterCell
' then writes into row 0. The key, edit, enter-cell and leave-cell handlers keep BMI, row times
' and row count in step while typing.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports cspCalculateStructure
Imports cspModCommon.modCommon
Imports cspModCommon
Imports cspVarSetup
Imports cspModComRecord
Imports cspModComSpread
Imports cspModels
Imports cspAI
Imports cspDrawPrint
Imports DevExpress.Utils
Imports MySql.Data.MySqlClient
Imports ComPublic.modEMRWardRecord

Partial Public Class frmVital
    Inherits UserControl

    ''' <summary>
    ''' Returns False only when clsCert.Permission rejects the user, jumping straight to
    ''' Rtn_Renamed. Otherwise it returns True after the repository delete and the nstpr clearing
    ''' have run, even when no nstpr row matches.
    ''' </summary>
    Public Function NsDelete(ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String, ByVal UserID As String, ByVal EMRSignAuto As String) As Boolean
        Dim Ret As Boolean = False
        If clsCert.Permission(_currentUser) = False Then GoTo Rtn_Renamed

        ' The request keyed by chart and date is made before any data is removed.
        clsCert.RequestE(_currentUser, 30, 202, New Cert.RequestKey(Chart, Ymd))

        Dim VsRepo As New VsRepository(UserID)
        VsRepo.Delete(Chart, Ibymd, Ymd, EMRSignAuto)

        ' Every value goes through SqlText, so quotes in chart or dates are escaped before they
        ' sit inside the quoted literals.
        Dim SQL As String = "SELECT ntpr_auto FROM nstpr "
        SQL += ControlChars.CrLf + " WHERE ntpr_ibymd = '" + SqlText(Ibymd) + "' "
        SQL += ControlChars.CrLf + " AND ntpr_chart = '" + SqlText(Chart) + "' "
        SQL += ControlChars.CrLf + " AND ntpr_ymd = '" + SqlText(Ymd) + "' "
        Dim dt As DataTable = modCommon.My_SELECT(modCommon.DbConnection, SQL, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            ' Only the first row's ntpr_auto is used. If several rows match the same admission
            ' date, chart and date, the other rows keep their values.
            Dim ntpr_Auto As Integer = dt.Rows(0)("ntpr_auto")

            ' Empties slots 1 to 4 of each measure and the time slots, but keeps the nstpr row
            ' itself.
            SQL = "UPDATE nstpr SET "
            SQL += ControlChars.CrLf + " ntpr_temperature1 = ''"
            SQL += ControlChars.CrLf + ",ntpr_temperature2 = ''"
            SQL += ControlChars.CrLf + ",ntpr_temperature3 = ''"
            SQL += ControlChars.CrLf + ",ntpr_temperature4 = ''"
            SQL += ControlChars.CrLf + ",ntpr_pulse1 = ''"
            SQL += ControlChars.CrLf + ",ntpr_pulse2 = ''"
            SQL += ControlChars.CrLf + ",ntpr_pulse3 = ''"
            SQL += ControlChars.CrLf + ",ntpr_pulse4 = ''"
            SQL += ControlChars.CrLf + ",ntpr_respire1 = ''"
            SQL += ControlChars.CrLf + ",ntpr_respire2 = ''"
            SQL += ControlChars.CrLf + ",ntpr_respire3 = ''"
            SQL += ControlChars.CrLf + ",ntpr_respire4 = ''"
            SQL += ControlChars.CrLf + ",ntpr_bplow1 = ''"
            SQL += ControlChars.CrLf + ",ntpr_bplow2 = ''"
            SQL += ControlChars.CrLf + ",ntpr_bplow3 = ''"
            SQL += ControlChars.CrLf + ",ntpr_bplow4 = ''"
            SQL += ControlChars.CrLf + ",ntpr_bphigh1 = ''"
            SQL += ControlChars.CrLf + ",ntpr_bphigh2 = ''"
            SQL += ControlChars.CrLf + ",ntpr_bphigh3 = ''"
            SQL += ControlChars.CrLf + ",ntpr_bphigh4 = ''"
            SQL += ControlChars.CrLf + ",ntpr_glucose1 = ''"
            SQL += ControlChars.CrLf + ",ntpr_glucose2 = ''"
            SQL += ControlChars.CrLf + ",ntpr_glucose3 = ''"
            SQL += ControlChars.CrLf + ",ntpr_glucose4 = ''"
            SQL += ControlChars.CrLf + ",ntpr_glucosetime1 = ''"
            SQL += ControlChars.CrLf + ",ntpr_glucosetime2 = ''"
            SQL += ControlChars.CrLf + ",ntpr_glucosetime3 = ''"
            SQL += ControlChars.CrLf + ",ntpr_glucosetime4 = ''"
            SQL += ControlChars.CrLf + ",ntpr_vstime1 = ''"
            SQL += ControlChars.CrLf + ",ntpr_vstime2 = ''"
            SQL += ControlChars.CrLf + ",ntpr_vstime3 = ''"
            SQL += ControlChars.CrLf + ",ntpr_vstime4 = '' "
            ' ntpr_auto is an Integer, so it is placed unquoted and needs no escaping.
            SQL += ControlChars.CrLf + " WHERE ntpr_auto = " + ntpr_Auto.ToString + " "
            modCommon.My_EXECUTE(modCommon.DbConnection, SQL, WSREC.DBDir)
        End If

        Ret = True

Rtn_Renamed:
        Return Ret
    End Function

    ''' <summary>
    ''' A Nothing value becomes an empty string before MySqlHelper.EscapeString, so callers always
    ''' get a string to embed between quotes.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Clears only the active cell of sprVital's first sheet, whichever grid opened the menu.
    ''' Nothing is written to the database here. A user whose trimmed aDelete is not "1" only sees
    ''' the message.
    ''' </summary>
    Private Sub 삭제_Click(sender As Object, e As EventArgs) Handles 삭제.Click
        If Trim(_currentUser.aDelete) <> "1" Then
            modCommon.Msg(_currentUser.Name & "님은 `삭제`권한이 없습니다.!!" + ControlChars.CrLf + ControlChars.CrLf + "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        With sprVital.Sheets(0)
            .Cells(.ActiveRowIndex, .ActiveColumnIndex).Value = ""
        End With
    End Sub

    Private Sub 줄삭제_Click(sender As Object, e As EventArgs) Handles 줄삭제.Click
        If Trim(_currentUser.aDelete) <> "1" Then
            modCommon.Msg(_currentUser.Name & "님은 `삭제`권한이 없습니다.!!" + ControlChars.CrLf + ControlChars.CrLf + "권한관리자에게 문의하세요.!!")
            Exit Sub
        End If

        ' Tag is set by the CellClick handlers, so this depends on the menu having been opened by
        ' a right-click on sprVital or sprVitalHis.
        Dim thisSpread As FpSpread = CellContextMenu.Tag
        If clsCert.Permission(_currentUser) = False Then Exit Sub
        With thisSpread.Sheets(0)
            Dim tRow As Integer = .ActiveRowIndex
            ' A time such as "09:30" becomes "0930", and Mid then yields "09" and "30" for the
            ' confirmation prompt.
            Dim tTime As String = .Cells(tRow, .Columns("시간").Index).Text
            tTime = Replace(Trim(tTime), ":", "")
            Dim tAuto As Integer = 0
            ' The Auto cell holds the saved record key. Rows never saved have no numeric value and
            ' leave tAuto at 0, so only the grid row is removed.
            If IsNumeric(.Cells(tRow, .Columns("Auto").Index).Value) Then
                tAuto = CInt(CDec(.Cells(tRow, .Columns("Auto").Index).Value))
            End If
            If modCommon.Msg(_admission.Suname + " 님의 (" & Mid(tTime, 1, 2) + "시" & Mid(tTime, 3, 2) + "분)  Vital Sign을 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Exit Sub

            If tAuto <> 0 Then
                Dim VsRepo As New VsRepository(_currentUser.ID)
                ' The record is deleted first, and then the request keyed by its record number is
                ' made.
                VsRepo.DeleteOne(tAuto, EMRSignAuto)
                clsCert.RequestE(_currentUser, 30, 202, New Cert.RequestKey(tAuto))
            End If

            Select Case thisSpread.Name
                Case sprVitalHis.Name
                    ' A history date is shown only on the first row of its group. If row 3 holds
                    ' the date and row 4 is blank, deleting row 3 copies the date to row 4, which
                    ' then moves up to become row 3 with its label intact.
                    If (tRow + 1) < .RowCount AndAlso Trim(.Cells(tRow + 1, .Columns("일자").Index).Value) = "" Then
                        Dim tData As String = Trim(.Cells(tRow, .Columns("일자").Index).Value)
                        If tData <> "" Then
                            .Cells(tRow + 1, .Columns("일자").Index).Value = tData
                        End If
                    End If
                    .RemoveRows(tRow, 1)

                Case sprVital.Name
                    .RemoveRows(tRow, 1)
                    ' The history grid is reloaded for the admission date so that it no longer
                    ' shows the removed row.
                    Call History(_admission.Ymd)

            End Select

        End With
    End Sub

    ''' <summary>
    ''' Only right-clicks on body cells open the menu. Both delete items are shown, and the menu is
    ''' tagged with sprVital.
    ''' </summary>
    Private Sub sprVital_CellClick(sender As Object, e As CellClickEventArgs) Handles sprVital.CellClick
        If e.ColumnHeader = True Then Exit Sub
        If e.Button <> MouseButtons.Right Then
            Exit Sub
        End If

        삭제.Visible = True
        줄삭제.Visible = True
        CellContextMenu.Tag = sprVital
        CellContextMenu.Show(Cursor.Position)

    End Sub

    Private Sub sprVitalHis_CellClick(sender As Object, e As CellClickEventArgs) Handles sprVitalHis.CellClick
        If e.ColumnHeader = True Then Exit Sub
        If e.Button <> MouseButtons.Right Then
            Exit Sub
        End If

        ' Makes the right-clicked cell active, so 줄삭제_Click removes the row under the cursor
        ' rather than an earlier selection.
        If e.Row > -1 And e.Column > -1 Then
            sprVitalHis.Sheets(0).SetActiveCell(e.Row, e.Column)
        End If
        '최신항목의 경우
        If pnlNow.Visible = False Then
            삭제.Visible = False
            줄삭제.Visible = False

            간호기록으로저장.Visible = False
            클립보드복사.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
        Else
            삭제.Visible = False
            줄삭제.Visible = True
        End If

        ' These visibility settings persist. sprVital_CellClick turns 삭제 and 줄삭제 back on but
        ' leaves the save, copy and separator items as set here.
        CellContextMenu.Tag = sprVitalHis
        CellContextMenu.Show(Cursor.Position)

    End Sub

    ''' <summary>
    ''' Ignored on header rows and whenever pnlNow is hidden.
    ''' </summary>
    Private Sub sprVitalHis_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprVitalHis.CellDoubleClick
        If e.Row < 0 OrElse pnlNow.Visible = False Then
            Exit Sub
        End If

        With sprVitalHis.Sheets(0)
            If .RowCount = 0 Then Exit Sub
            ' Rows whose column 0 Tag is not a vitalSignRecord can be neither repeated nor edited.
            If TypeOf .Cells(e.Row, 0).Tag IsNot vitalSignRecord Then Exit Sub

            Dim rec As vitalSignRecord = .Cells(e.Row, 0).Tag
            ' MyMsg returns 1, 2 or 3 for the repeat, edit and cancel buttons. The first two
            ' characters of rec.Time give the hour and the next two give the minute.
            Select Case MyMsg(Format(Val(rec.Ymd), "0000년 00월 00일") & " " & Strings.Left(rec.Time, 2) & "시 " & Mid(rec.Time, 3, 2) & "분의 정보를 반복 " + ControlChars.CrLf + " 또는 " + ControlChars.CrLf + Format(Val(rec.Ymd), "0000년 00월 00일") & "의 정보를 수정하겠습니까? ", "반복", "수정", "취소", 1, "가 온 시 스 템 (주)")
                Case 1
                    Dim tDatas As New List(Of String)
                    ' Data columns lie strictly between 담당자 and Username. The copy-back loop and
                    ' Get_EmptyRow use the same range, so index j lines up with each column.
                    For i As Integer = .Columns("담당자").Index + 1 To .Columns("Username").Index - 1
                        tDatas.Add(Trim(.Cells(e.Row, i).Value))
                    Next
                    ' Reuses the first all-blank row. When Get_EmptyRow returns -1, one row is
                    ' appended and used instead.
                    Dim tRow As Integer = Get_EmptyRow()
                    With sprVital.Sheets(0)
                        If tRow < 0 Then
                            tRow = .RowCount
                            .RowCount += 1
                        End If
                        ' A time already in the target row is kept. Otherwise the row is stamped
                        ' with GetTime.
                        If Trim(Replace(.Cells(tRow, .Columns("시간").Index).Text, ":", "")) = "" Then
                            .Cells(tRow, .Columns("시간").Index).Value = GetTime
                        End If
                        Dim j As Integer = 0
                        For i As Integer = .Columns("담당자").Index + 1 To .Columns("Username").Index - 1
                            .Cells(tRow, i).Value = tDatas(j)
                            j += 1
                        Next
                    End With

                Case 2
                    ' Switches lblDay to edit mode with the record's date before calling
                    ' mSearch(False).
                    lblUpdate(1, rec.Ymd)
                    Call mSearch(False)
                    Exit Sub

                Case 3

            End Select

            Exit Sub
        End With
    End Sub

    ''' <summary>
    ''' Returns the first row whose data columns are all blank after Trim. It returns -1 when every
    ''' row holds a value or the sheet has no rows. The inner loop never exits early, but the result
    ''' is the same.
    ''' </summary>
    Private Function Get_EmptyRow() As Integer
        With sprVital.Sheets(0)
            For r As Integer = 0 To .RowCount - 1
                Dim isCheck As Boolean = False
                For i As Integer = .Columns("담당자").Index + 1 To .Columns("Username").Index - 1
                    If Trim(.Cells(r, i).Value) <> "" Then
                        isCheck = True
                    End If
                Next
                If isCheck = False Then
                    Return r
                End If
            Next
            Return -1
        End With
    End Function

    ''' <summary>
    ''' An empty Gubun restores today mode and clears Tag. Any other value, such as the 1 passed on
    ''' double-click, enters edit mode and stores Ymd in Tag, which sprVital_EnterCell prefers over
    ''' the admission date.
    ''' </summary>
    Private Sub lblUpdate(Optional ByVal Gubun As String = "", Optional ByVal Ymd As String = "")
        If Gubun = "" Then
            lblDay.Text = "당" + ControlChars.CrLf + "일"
            lblDay.BackgroundStyle.BackColor = Color.FromArgb(55, 100, 160)
            lblDay.BackgroundStyle.BackColor2 = Color.FromArgb(191, 219, 255)
            lblDay.Tag = Nothing
        Else
            lblDay.Text = "수" + ControlChars.CrLf + "정"
            lblDay.BackgroundStyle.BackColor = Color.Green
            lblDay.BackgroundStyle.BackColor2 = Color.Green
            lblDay.Tag = Ymd
        End If
    End Sub

    ''' <summary>
    ''' Works only on the sheet named 당일내역. Editing weight or height recomputes BMI, and a
    ''' non-numeric value counts as 0 before bmiCalculate. Any edit on that sheet sets EditExists,
    ''' whatever the column.
    ''' </summary>
    Private Sub sprVital_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprVital.EditChange
        If sprVital.ActiveSheet.SheetName = "당일내역" Then
            With sprVital.Sheets(0)
                Select Case e.Column
                    Case .Columns("체중").Index, .Columns("신장").Index
                        Dim tRow As Integer = .ActiveRowIndex
                        Dim iWe As Single = 0
                        Dim iHe As Single = 0
                        If IsNumeric(.Cells(tRow, .Columns("체중").Index).Value) Then iWe = CSng(.Cells(tRow, .Columns("체중").Index).Value)
                        If IsNumeric(.Cells(tRow, .Columns("신장").Index).Value) Then iHe = CSng(.Cells(tRow, .Columns("신장").Index).Value)
                        Dim Bmi As String = bmiCalculate(iWe, iHe)
                        .Cells(tRow, .Columns("BMI").Index).Value = Bmi
                End Select
            End With
            EditExists = True
        End If
    End Sub

    ''' <summary>
    ''' e is late-bound under Option Strict Off, so DialogKeyEventArgs and KeyEventArgs both work.
    ''' Enter moves right up to the last data column before Username, then wraps to column 0 of the
    ''' next row. With 10 rows and the last data column of row 9 active, RowCount becomes 15 and row
    ''' 10 becomes active.
    ''' </summary>
    Private Sub KeydownEvent(e As Object)
        With sprVital.Sheets(0)
            If e.KeyCode = Keys.Enter Then
                If .ActiveColumnIndex < .Columns("Username").Index - 1 Then
                    .SetActiveCell(.ActiveRowIndex, .ActiveColumnIndex + 1)
                Else
                    If (.RowCount - 1) = .ActiveRowIndex Then
                        .RowCount += 5
                    End If
                    .SetActiveCell(.ActiveRowIndex + 1, 0)
                End If
            End If
        End With
    End Sub

    Private Sub sprVital_DialogKey(sender As Object, e As DialogKeyEventArgs) Handles sprVital.DialogKey
        KeydownEvent(e)
    End Sub

    ''' <summary>
    ''' Has no Handles clause. It shares KeydownEvent with the DialogKey handler.
    ''' </summary>
    Private Sub sprVital_KeyDown(sender As Object, e As KeyEventArgs)
        KeydownEvent(e)
    End Sub

    ''' <summary>
    ''' Each entry rewrites row 0's date, using the lblDay.Tag date in edit mode and the admission
    ''' date otherwise, formatted with the 0000-00-00 pattern.
    ''' </summary>
    Private Sub sprVital_EnterCell(sender As Object, e As EnterCellEventArgs) Handles sprVital.EnterCell
        If e.Row < 0 Then Exit Sub

        With sprVital.Sheets(0)
            Dim tymd As String
            If Trim(lblDay.Tag) <> "" Then
                tymd = Trim(lblDay.Tag)
            Else
                tymd = _admission.Ymd
            End If
            .Cells(0, .Columns("일자").Index).Value = Format(Val(tymd), "0000-00-00")

            ' A time is filled only on row 0 or when the previous row already has one, so rows
            ' skipped ahead stay untimed.
            If e.Row <= 0 OrElse Trim(.Cells(e.Row - 1, .Columns("시간").Index).Value) <> "" Then
                If Trim(.Cells(e.Row, .Columns("시간").Index).Text) = "" Then
                    .Cells(e.Row, .Columns("시간").Index).Value = GetTime
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' When focus moves to another row, the time of the row just left is cleared if every column in
    ''' dataColumnTagList is blank. This removes a time that EnterCell stamped on a row left empty.
    ''' </summary>
    Private Sub sprVital_LeaveCell(sender As Object, e As LeaveCellEventArgs) Handles sprVital.LeaveCell
        With sprVital.Sheets(0)
            If e.Row <> e.NewRow Then
                Dim tCol1 As Integer = .Columns("담당자").Index
                Dim tCol2 As Integer = .ColumnCount - 1
                Dim bCheck As Boolean = False
                For Each columnTag As String In dataColumnTagList
                    If Trim(CellX(sprVital.Sheets(0), e.Row, columnTag).Value) <> "" Then bCheck = True
                Next
                If bCheck = False Then .Cells(e.Row, .Columns("시간").Index).Value = ""
            End If
        End With
    End Sub
End Class
