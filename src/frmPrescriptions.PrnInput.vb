' Fills PRN prescription sheets of PrescriptionSpread from set tables, keeps each row's "일자" group
' marker in step with its "날짜" value when rows are added or removed, and guards edits on the
' "진료내역" sheet. PRNSpray reads a set's mce and mcc rows and writes one sheet row each, passing
' drug codes through PRNInput, which validates the code and fills the drug columns. Both compute
' the end date through Set_PrnEndDate, which reads the baselist setting and the schedule date. Key
' handlers share _controlKeyPressed between KeyDown and KeyUp, and the edit handlers revert "G"
' changes before flagging YsChange.
Imports System.Data
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports MySql.Data.MySqlClient

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    Public Sub PRNSpray(ByVal Row As Integer, ByVal mcCode As String, ByVal SheetName As String)
        Dim strSQL As String
        Dim dt As DataTable
        Dim strSehCode As String = "A"
        Dim strDateTo As String = Format(Public_Main.Schedule, "yyyyMMdd")
        Dim dtNalsu As DateTime = Set_PrnEndDate(strDateTo)
        Dim CQ = Function(colName As String) PrescriptionSpread.Sheets(SheetName).Columns(colName).Index

        ' A negative Row means append: writing starts just below the last row holding data.
        If Row < 0 Then
            Row = PrescriptionSpread.Sheets(SheetName).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
        End If
        ' Patients under 8 use the 'C' rows when the set has any, otherwise 'A'. Older patients
        ' always use 'A'.
        If CurrentRecord.Age < 8 Then
            strSQL = " SELECT 1 FROM " & Tbl("mce")
            strSQL += " WHERE mce_code= '" & MySqlHelper.EscapeString(mcCode & "") & "' "
            strSQL += " AND mce_index = 'C' "
            dt = My_SELECT(DbConnection, strSQL, WSREC.DBDir)
            If dt.Rows.Count = 0 Then
                strSehCode = "A"
            Else
                strSehCode = "C"
            End If
            dt = Nothing
        End If

        strSQL = " SELECT mce_yscode, mce_chamgo, mce_index, mce_chongto, mce_ilto, mce_haesu, mce_yongbup, mce_onedose, mce_interval, mce_maxhaesu FROM " & Tbl("mce")
        strSQL += " WHERE mce_code= '" & MySqlHelper.EscapeString(mcCode & "") & "' "
        strSQL += " AND ( mce_index = '" & strSehCode & "' "
        strSQL += " OR mce_index = 'B' ) "
        ' Sorting by index puts the shared 'B' rows before 'C' rows but after 'A' rows. So for a
        ' child on 'C', the 'B' lines come out first.
        strSQL += " ORDER BY mce_index ASC, mce_dup ASC "
        dt = My_SELECT(DbConnection, strSQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            For Each R As DataRow In dt.Rows
                Dim YSCode = Trim(R("mce_yscode") & "")
                Dim Chamgo = Trim(R("mce_chamgo") & "")

                ' A row whose code is blank or all zeros is a note line: only its text is written.
                ' Rows with a real code are inserted only for index 'A' or 'C'. Index 'B' rows
                ' with a real code write nothing.
                If Trim(YSCode) <> "" And Trim(YSCode) <> "00000000" Then
                    If Trim(R("mce_index") & "") = "A" Or Trim(R("mce_index") & "") = "C" Then
                        ' Missing or non-numeric set values fall back to a total of 1 and zero for
                        ' the others. PRNInput then replaces a zero daily amount or count with the
                        ' drug's own value.
                        Dim Chongto = 1
                        If IsNumeric(Trim(R("mce_chongto") & "")) Then
                            Chongto = R("mce_chongto") & ""
                        End If

                        Dim IlTo = 0.0
                        If IsNumeric(Trim(R("mce_ilto") & "")) Then
                            IlTo = CType((R("mce_ilto") & ""), Decimal)
                        End If

                        Dim Haesu = 0
                        If IsNumeric(Trim(R("mce_haesu") & "")) Then
                            Haesu = R("mce_haesu") & ""
                        End If

                        Dim Yongbup As String = GetStr(Trim(R("mce_yongbup") & ""), 0)
                        Dim oneDose As String = Trim(R("mce_onedose") & "")
                        Dim interval As String = Trim(R("mce_interval") & "")
                        Dim maxHaesu As String = Trim(R("mce_maxhaesu") & "")

                        ' Row is passed by value, so this method advances its own cursor, and only
                        ' when the insert succeeded. A rejected code leaves no gap.
                        If PRNInput(SheetName, YSCode, Row, IlTo, Haesu, Chongto, Yongbup, Chamgo, oneDose, interval, maxHaesu) = True Then
                            Row += 1
                        End If
                    End If
                Else
                    If Trim(Chamgo) <> "" Then
                        With PrescriptionSpread.Sheets(SheetName)
                            ' Grow the sheet in blocks of 100 so the row being written always
                            ' exists.
                            If Row >= .RowCount Then .RowCount += 100
                            .Cells(Row, CQ("코드")).Value = YSCode
                            .Cells(Row, CQ("명칭")).Value = Chamgo
                            .Cells(Row, CQ("종료일자")).Value = dtNalsu.ToShortDateString
                            .Cells(Row, CQ("날짜")).Value = Trim(strDateTo)
                        End With
                        Row += 1
                    End If
                End If
            Next
        End If
        dt = Nothing

        ' The mcc text lines for the same age group follow the set's lines. They are written with
        ' an empty code so they act as note rows.
        strSQL = " SELECT cc_myung FROM " & Tbl("mcc")
        strSQL += " WHERE cc_mccode= '" & MySqlHelper.EscapeString(mcCode & "") & "' "
        strSQL += " AND cc_gubun = '" & strSehCode & "' "
        strSQL += " ORDER BY cc_gubun desc "

        dt = My_SELECT(DbConnection, strSQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            For Each R As DataRow In dt.Rows
                Dim dummy = Trim(R("cc_myung") & "")

                If Trim(dummy) <> "" Then
                    With PrescriptionSpread.Sheets(SheetName)
                        If Row >= .RowCount Then .RowCount += 100
                        .Cells(Row, CQ("코드")).Value = ""
                        .Cells(Row, CQ("명칭")).Value = dummy
                        .Cells(Row, CQ("종료일자")).Value = dtNalsu.ToShortDateString
                        .Cells(Row, CQ("날짜")).Value = Trim(strDateTo)
                    End With
                    Row += 1
                End If

            Next
        End If
        dt = Nothing
    End Sub

    ''' <summary>
    ''' True when baselist holds a 'PRN' row with code '1'. Set_PrnEndDate then ends PRN entries at
    ''' the end of the month instead of after a fixed number of days.
    ''' </summary>
    Private Function Prn_LastDaySetting() As Boolean
        Prn_LastDaySetting = False
        Dim strSql As String = " SELECT 1 FROM baselist "
        strSql += " WHERE bl_gubun = 'PRN' "
        strSql += " AND bl_code = '1' "
        Dim dt As DataTable = My_SELECT(DbConnection, strSql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then Prn_LastDaySetting = True
        dt.Dispose()
    End Function

    Private Function Set_PrnEndDate(Ymd As String) As DateTime
        Dim ResultDate, dtmp As DateTime
        ' Ymd is expected as yyyyMMdd digits, formatted as 0000-00-00 before parsing. Something
        ' like 12345678 becomes "1234-56-78", fails IsDate, and the current time is used.
        If IsDate(Format(Val(Ymd), "0000-00-00")) Then
            dtmp = Format(Val(Ymd), "0000-00-00")
        Else
            dtmp = DateTime.Now
        End If

        If Prn_LastDaySetting() Then
            ' Rebuilds the date on the last day of the same month: a 30-day month gives day 30.
            ResultDate = CDate(Format(dtmp, "yyyy-MM-") & DateTime.DaysInMonth(dtmp.Year, dtmp.Month))
        Else
            ' Otherwise the end date is the start date plus
            ' Global_Prescription_Settings.PRNendDate days.
            ResultDate = dtmp.AddDays(Global_Prescription_Settings.PRNendDate)
        End If

        Return ResultDate
    End Function

    Public Function PRNInput(SheetName As String, InCode As String, Row As Integer, Optional Ilto As Double = 0.0F, Optional Haesu As Integer = 0, Optional Chongto As Integer = 0, Optional Yongbup As String = "", Optional Chamgo As String = "", Optional ByVal oneDose As String = "", Optional ByVal interval As String = "", Optional ByVal maxHaesu As String = "") As Boolean
        '여러종류로 PRN 입력함수
        Dim YRR As cspCalculateStructure.clsCalculateStructure.wysRecord
        Dim AfterDate, BeforeDate As String
        Dim Elements As Object
        Dim strDateTo As String = Format(Public_Main.Schedule, "yyyyMMdd")
        Dim dtNalsu As DateTime = Set_PrnEndDate(strDateTo)
        Dim CQ = Function(colName As String) PrescriptionSpread.Sheets(SheetName).Columns(colName).Index

        If Row < 0 Then
            Row = PrescriptionSpread.Sheets(SheetName).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
        End If
        ' Numeric codes are normalised through NumFormat, others are trimmed and upper-cased,
        ' before the lookup and before being written.
        If IsNumeric(InCode) Then
            InCode = NumFormat(InCode)
        Else
            InCode = UCase(Trim(InCode))
        End If
        With PrescriptionSpread.Sheets(SheetName)
            ' The date logic below reads Row + 1, so that row must exist too.
            If Row + 1 >= .RowCount Then .RowCount += 100
            ' "날짜" holds each row's date, and "일자" shows it only on the first row of a run with
            ' the same date. This block decides this row's date and moves the marker so a run
            ' keeps exactly one header.
            Select Case Row
                Case 0
                    ' On the first row the new entry joins the following row's date, if it has
                    ' one, and takes over its marker.
                    AfterDate = Trim(Replace(.Cells(Row + 1, CQ("날짜")).Text, "-", ""))
                    If Trim(AfterDate) <> "" Then strDateTo = AfterDate
                    .Cells(Row, CQ("일자")).Value = Format(Val(strDateTo), "0000-00-00")
                    .Cells(Row + 1, CQ("일자")).Value = Nothing
                Case Else
                    BeforeDate = Trim(Replace(.Cells(Row - 1, CQ("날짜")).Text, "-", ""))
                    AfterDate = Trim(Replace(.Cells(Row + 1, CQ("날짜")).Text, "-", ""))
                    If Trim(BeforeDate) = "" Then
                        BeforeDate = strDateTo
                    End If
                    ' Inserted inside a run of one date: the row joins that run, and the following
                    ' row loses its marker. This row's marker is left untouched.
                    If Trim(BeforeDate) = Trim(AfterDate) Then
                        .Cells(Row + 1, CQ("일자")).Value = Nothing
                        strDateTo = AfterDate
                    Else
                        ' Appending at the end: a marker is shown only when the schedule date
                        ' differs from the row above's date.
                        If Trim(AfterDate) = "" Then
                            If Trim(strDateTo) <> Trim(BeforeDate) Then
                                .Cells(Row, CQ("일자")).Value = Format(Val(strDateTo), "0000-00-00")
                            End If
                        Else
                            ' Between two different dates: the row gets a marker with the schedule
                            ' date and the following row loses its marker. "날짜" receives the
                            ' following row's date.
                            .Cells(Row, CQ("일자")).Value = Format(Val(strDateTo), "0000-00-00")
                            .Cells(Row + 1, CQ("일자")).Value = Nothing
                            strDateTo = AfterDate
                        End If

                    End If
            End Select

        End With

        ' The marker edits above are already on the sheet when either check below returns False.
        If ysRepSeek(Hanbang, InCode, strDateTo, False, False, "") = False Then
            PRNInput = False
            Exit Function
        End If
        Elements = DllReflection("cspCalculate.dll", "clsCalculate")

        ' Hanbang selects which clsCalculate reader looks up the code. A non-empty ReadResult is
        ' treated as a failed lookup.
        If Hanbang = False Then
            YRR = Elements.ysReadFromCode(InCode, CurrentRecord.Ymd, CurrentRecord.Yuhyung, "", False)
        Else
            YRR = Elements.ysReadFromCodeH(InCode, CurrentRecord.Ymd, CurrentRecord.Yuhyung, "", False)
        End If
        Elements = Nothing

        If YRR.ReadResult <> "" Then
            Elements = Nothing
            PRNInput = False
            Exit Function
        End If

        With PrescriptionSpread.Sheets(SheetName)
            .Cells(Row, CQ("코드")).Value = InCode
            .Cells(Row, CQ("명칭")).Value = YRR.korMyung
            .Cells(Row, CQ("종료일자")).Value = dtNalsu.ToShortDateString
            ' Caller values win when positive, otherwise the drug record's values are used. The
            ' total falls back to 1, not to the record.
            .Cells(Row, CQ("일투")).Value = IIf(Ilto > 0.0F, Ilto, YRR.Ilto)
            .Cells(Row, CQ("D")).Value = IIf(Haesu > 0, Haesu, YRR.Haesu)
            .Cells(Row, CQ("총투")).Value = IIf(Chongto > 0, Chongto, 1)
            .Cells(Row, CQ("용법")).Value = IIf(Trim(Yongbup) <> "", Yongbup, YRR.Yongbup)
            ' Only the "PRN" sheet has the single-dose, interval and daily-maximum columns.
            If SheetName = "PRN" Then
                .Cells(Row, .Columns("1회용량").Index).Value = oneDose
                .Cells(Row, .Columns("최소투여간격").Index).Value = interval
                .Cells(Row, .Columns("1일최대사용량").Index).Value = maxHaesu
            End If

            .Cells(Row, CQ("참고사항")).Value = Chamgo
            .Cells(Row, CQ("항")).Value = YRR.hCode
            .Cells(Row, CQ("목")).Value = YRR.mCode
            .Cells(Row, CQ("UserName")).Value = _currentUser.ID
            .Cells(Row, CQ("날짜")).Value = strDateTo
        End With

        Elements = Nothing
        PRNInput = True
    End Function

    Private Sub DeletePrnRows(sheetName As String, rows As IEnumerable(Of Integer))
        ' Deleting from the highest index down keeps the lower indexes still to be deleted
        ' pointing at the same rows.
        For Each item As Integer In rows.OrderByDescending(Function(x) x)
            DeletePrnRow(sheetName, item)
        Next
    End Sub

    Private Sub DeletePrnRow(sheetName As String, row As Integer)
        Dim AfterDate As String
        Dim Ymd As String

        ' Deletion runs only for program names ending in "진료실" or equal to "처방일괄입력". In every
        ' other program this does nothing.
        If Not Strings.Right(PGNAME, 3) = "진료실" AndAlso Not PGNAME = "처방일괄입력" Then Exit Sub
        Ymd = Format(Public_Main.Schedule, "yyyyMMdd")

        With PrescriptionSpread.Sheets(sheetName)
            ' Rows with a positive "Auto" value are hidden rather than removed, so they stay in
            ' the sheet. Focus moves to the same index, or to the row above after a removal.
            If .Cells(row, .Columns("Auto").Index).Value > 0 Then
                .Rows(row).Visible = False
                VisibleFocus(row)
            Else
                .RemoveRows(row, 1)
                VisibleFocus(row - 1)
            End If

            ' After the change, restore the run's date marker. At index 0 it comes from row 1's
            ' "날짜", or the schedule date if that is blank. Elsewhere, a non-empty "일자" at this
            ' index is copied down when the next row has none.
            Select Case row
                Case 0
                    AfterDate = Trim(Replace(.Cells(row + 1, .Columns("날짜").Index).Text, "-", ""))
                    If AfterDate = "" Then AfterDate = Ymd
                    .Cells(row, .Columns("일자").Index).Value = Format(Val(AfterDate), "0000-00-00")
                Case Else
                    AfterDate = Trim(Replace(.Cells(row, .Columns("일자").Index).Text, "-", ""))
                    If Not Trim(AfterDate) = "" Then
                        If Trim(.Cells(row + 1, .Columns("일자").Index).Value) = "" Then
                            .Cells(row + 1, .Columns("일자").Index).Value = Format(Val(AfterDate), "0000-00-00")
                        End If
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' True when mc has the code with mc_hmcode '97' and mc_jungji is empty or later than Ymd. The
    ''' yyyyMMdd strings compare in date order because they have equal length.
    ''' </summary>
    Private Function PRNMcCheck(mcCode As String, Ymd As String) As Boolean
        Dim strSQL As String = " SELECT mc_hmcode, mc_myung FROM mc "
        strSQL += " WHERE mc_code = '" & MySqlHelper.EscapeString(mcCode & "") & "' "
        strSQL += " AND ( mc_jungji = '' "
        strSQL += " OR mc_jungji > '" & MySqlHelper.EscapeString(Ymd & "") & "' ) "
        strSQL += " AND mc_hmcode = '97' "

        Dim dt As DataTable = My_SELECT(DbConnection, strSQL, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            PRNMcCheck = False
        Else
            PRNMcCheck = True
        End If
    End Function

    ''' <summary>
    ''' Returns cc_myung for the group and code, using the first row found. With no match it returns
    ''' "" when nullTrue is set, else the NumFormat-normalised code.
    ''' </summary>
    Private Function ccSeek(ccGubun As String, CCCode As String, Optional nullTrue As Boolean = False) As String
        CCCode = NumFormat(CCCode)
        Dim strSql As String = " SELECT cc_myung FROM cc "
        strSql += " WHERE cc_gubun = '" & MySqlHelper.EscapeString(ccGubun & "") & "' "
        strSql += " AND cc_code = '" & MySqlHelper.EscapeString(CCCode & "") & "' "
        Dim dt As DataTable = My_SELECT(DbConnection, strSql, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            If nullTrue Then
                ccSeek = ""
            Else
                ccSeek = CCCode
            End If
        Else
            ccSeek = Trim(dt.Rows(0)("cc_myung") & "")
        End If
        dt = Nothing
    End Function

#Region "KeyDown"
    ''' <summary>
    ''' Dialog keys go to the shared key handler with False, ordinary key presses with True.
    ''' </summary>
    Private Sub sprCb_DialogKey(sender As Object, e As FarPoint.Win.Spread.DialogKeyEventArgs) Handles PrescriptionSpread.DialogKey
        KeyDownEvent(e, False)
    End Sub

    Private Sub sprCb_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles PrescriptionSpread.KeyDown
        If e.Control Then
            ' Ctrl+Z, Ctrl+X or Ctrl+V sets a flag that the KeyUp handler reads. Ctrl+Shift+A
            ' shows and Ctrl+Shift+S hides the optional columns.
            _controlKeyPressed = ((e.KeyCode = Keys.Z) OrElse (e.KeyCode = Keys.X) OrElse (e.KeyCode = Keys.V))

            If e.Shift Then
                Select Case e.KeyCode
                    Case Keys.A
                        CBSpread_VisibleColumns(True)
                    Case Keys.S
                        CBSpread_VisibleColumns(False)
                End Select
            End If
        End If

        KeyDownEvent(e, True)
    End Sub

    Private Sub sprCb_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles PrescriptionSpread.KeyUp
        ' After one of those Ctrl keys is released, LeaveRow runs once for CurrentRecord. The flag
        ' is then cleared so later key releases do nothing.
        If _controlKeyPressed Then LeaveRow(Me.CurrentRecord, False, False)
        _controlKeyPressed = False
    End Sub

    Private Function RollbackSelfGu(row As Integer, column As Integer) As Boolean
        Dim spr As FarPoint.Win.Spread.SheetView
        spr = Me.PrescriptionSpread.Sheets("진료내역")

        ' Only edits to the "G" column are checked.
        If column <> spr.Columns("G").Index Then
            RollbackSelfGu = False
            Exit Function
        End If

        Dim doublerAuto As Double
        Double.TryParse(CellX(spr, row, "Auto").Value, doublerAuto)
        Dim selfGuBun = Strings.Left(CellX(spr, row, "G").Value, 1)
        Dim preGuBun = CellX(spr, row, "pG").Value
        ' If an "Auto" row was saved with "pG" = "8" and the new "G" no longer starts with "8",
        ' the user is warned and "G" is reset. For example, typing "1…" over "8" is reset to "8".
        If doublerAuto > 0 _
            AndAlso preGuBun = "8" _
            AndAlso selfGuBun <> "8" Then
            Msg("급여구분이 `8 Self(지원실미전송)`로 저장된 경우 급여구분을 변경 할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
            CellX(spr, row, "G").Value = "8"

            RollbackSelfGu = True
        Else
            RollbackSelfGu = False
        End If
    End Function

    Private Function AlertChageYewe(row As Integer, column As Integer) As Boolean
        Dim spr As FarPoint.Win.Spread.SheetView
        spr = Me.PrescriptionSpread.Sheets("진료내역")

        If column <> spr.Columns("G").Index Then
            AlertChageYewe = False
            Exit Function
        End If
        Dim selfGuBun = Strings.Left(CellX(spr, row, "G").Value, 1)
        Dim preGuBun = CellX(spr, row, "pG").Value
        ' Same check as RollbackSelfGu, but without the "Auto" condition, so it applies to any row
        ' saved with "pG" = "8".
        If preGuBun = "8" _
            AndAlso selfGuBun <> "8" Then
            Msg("급여구분이 `8 Self(지원실미전송)`로 저장된 경우 급여구분을 변경 할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
            CellX(spr, row, "G").Value = "8"

            AlertChageYewe = True
        Else
            AlertChageYewe = False
        End If
    End Function
#End Region

    Private Sub sprCb_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles PrescriptionSpread.EditChange
        ' Only the first sheet is handled. A rejected "G" change is reverted before anything is
        ' flagged.
        If PrescriptionSpread.ActiveSheetIndex <> 0 Then Exit Sub

        With PrescriptionSpread.Sheets("진료내역")
            Dim CQ = Function(colName As String) .Columns(colName).Index

            If RollbackSelfGu(e.Row, e.Column) Then
                Exit Sub
            End If

            Select Case e.Column
                Case CQ("코드"), CQ("G"), CQ("예"), CQ("일투"), CQ("D"), CQ("총"), CQ("용법")
                    ' Changing "예" or "D" recomputes the usage through YongbupSetting. Any of the
                    ' listed columns marks the record as changed through YsChange.
                    If e.Column = CQ("예") Or e.Column = CQ("D") Then
                        YongbupSetting(PrescriptionSpread, "진료내역", Hanbang, e.Row, False)
                    End If
                    YsChange = True
            End Select
        End With
    End Sub

End Class
