' Adds nursing text to one of two grids and saves the nursing grid to the database. CodeRecord and
' CodeRecord2 choose the grid from OptionIndex. In mode 0 they fill the next free row of
' sprNurseRecord and stamp it with GetTime. In mode 1, LineDataAdd splits the text into lines and
' inserts one new row of sprNeyong1 per line. mSave checks for a chart and for insert permission,
' runs nsSave or nsSave1 through Transaction, then reloads and notifies frmJdIb; nsSave walks the
' grid to insert, renumber or discontinue records and requests certification, while nsSave_inTime
' writes a single record outside the grid.
Imports cspModCommon
Imports FarPoint.Spread.CellType
Imports devDept = DevComponents
Imports spd = FarPoint.Spread
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports cspControls
Imports cspModels.CommonModels
Imports System.Data
Imports cspCalculateStructure.CalculateStructure

Imports FarPoint.Win.Spread.CellType

Imports System.Net.Mail
Imports cspAI.clsAI

Imports cspModComRecord.modEMRPrint
Imports GrapeCity.Win.PluginInputMan
Imports cspDrawPrint.Print

Partial Public Class frmNurseRecords
    Inherits System.Windows.Forms.UserControl

    ''' <summary>간호문제 , 활동 따로 logic 처리</summary>
    ''' <param name="Chk">문제 1 활동 2</param>
    Public Sub CodeRecord(Chk As String, NurseString As String)
        ' OptionIndex 0 targets sprNurseRecord and 1 targets sprNeyong1; any other value does
        ' nothing.
        Select Case OptionIndex
            Case 0
                Dim mSpd1 As SheetView = sprNurseRecord.Sheets(0)
                Dim mRow As Integer
                ' GetLastNonEmptyRow returns -1 on an empty sheet, so it is clamped to row 0.
                mRow = mSpd1.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                If mRow < 0 Then mRow = 0
                Dim temp01 As String
                Dim temp02 As String
                temp01 = Trim(CStr(mSpd1.Cells(mRow, mSpd1.Columns("간호문제").Index).Value))
                temp02 = Trim(CStr(mSpd1.Cells(mRow, mSpd1.Columns("간호활동").Index).Value))
                ' A row is reused while both text columns are empty, even if it already has a
                ' time. Example: last data row 4 has only a time, so row 4 is reused and its time
                ' overwritten. If row 4 has 간호문제 text, row 5 is used.
                If Trim(temp01) <> "" Or Trim(temp02) <> "" Then
                    mRow += 1
                End If
                mSpd1.Cells(mRow, mSpd1.Columns("시간").Index).Value = GetTime
                Select Case Trim(Chk)
                    ' Chk "1" writes to column index 1 and any other value to column index 2.
                    ' These are fixed positions, unlike the lookups by name above, so reordering
                    ' the columns moves where the text lands.
                    Case "1"
                        mSpd1.Cells(mRow, 1).Value = NurseString
                    Case Else
                        mSpd1.Cells(mRow, 2).Value = NurseString
                End Select
                SetPreferHeight(mRow, 0)
                mSpd1 = Nothing
            Case 1
                Dim mSpd1 As SheetView = sprNeyong1.Sheets(0)
                ' With optRepeat1 checked the text goes below the last data row; otherwise it is
                ' inserted at the active row. An ActiveRowIndex of -1 is turned into 0 by
                ' LineDataAdd.
                Dim Row As Integer = If(optRepeat1.Checked, GetDataRow_sprNeyong1() + 1, mSpd1.ActiveRowIndex)
                LineDataAdd(NurseString, Row)
                mSpd1 = Nothing
        End Select
    End Sub

    ''' <summary>간호문제 , 활동 함께 logic 처리</summary>
    ''' <param name="Chk">문제 1 활동 2</param>
    ''' <param name="NurseString1">문제</param>
    ''' <param name="NurseString2">활동</param>
    Public Sub CodeRecord2(Chk As String, NurseString1 As String, NurseString2 As String)
        Select Case OptionIndex
            Case 0
                ' Unlike CodeRecord, mode 0 here only acts while the first sub-tab is selected.
                If tabSubMenu.SelectedTabIndex <> 0 Then Exit Select
                Dim mSpd1 As SheetView = sprNurseRecord.Sheets(0)
                Dim mRow As Integer
                mRow = mSpd1.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                If mRow < 0 Then mRow = 0
                Dim temp01 As String
                Dim temp02 As String
                temp01 = Trim(CStr(mSpd1.Cells(mRow, mSpd1.Columns("간호문제").Index).Value))
                temp02 = Trim(CStr(mSpd1.Cells(mRow, mSpd1.Columns("간호활동").Index).Value))
                If Trim(temp01) <> "" Or Trim(temp02) <> "" Then
                    mRow += 1
                End If
                mSpd1.Cells(mRow, mSpd1.Columns("시간").Index).Value = GetTime
                ' Both columns of the same row are filled at once, so one call writes a matched
                ' problem and activity pair.
                cspModComSpread.CellX(mSpd1, mRow, "간호문제").Value = NurseString1
                cspModComSpread.CellX(mSpd1, mRow, "간호활동").Value = NurseString2
                SetPreferHeight(mRow, -1)
                mSpd1 = Nothing
            Case 1
                Dim mSpd1 As SheetView = sprNeyong1.Sheets(0)
                Dim Row As Integer = If(optRepeat1.Checked, GetDataRow_sprNeyong1() + 1, mSpd1.ActiveRowIndex)
                LineDataAdd(NurseString1, NurseString2, Row)
                mSpd1 = Nothing
        End Select
    End Sub

    ''' <summary>
    ''' Removes CR, splits on LF and inserts exactly one new row per line at Row, shifting later
    ''' rows down. Example: "a" &amp; vbCrLf &amp; "b" at Row 3 inserts rows 3 and 4 and leaves the
    ''' active cell on row 5. An empty string still yields one empty line, so one blank row is
    ''' inserted.
    ''' </summary>
    Private Sub LineDataAdd(NurseString As String, Row As Integer)
        Dim Lines() As String
        Lines = Split(Replace(NurseString, Chr(13), ""), Chr(10))

        Dim mSpd1 As SheetView = sprNeyong1.Sheets(0)
        ' -1 means there is no active row, so insertion starts at the top.
        If Row = -1 Then
            Row = 0
        End If
        ' When the insertion point is at or past the end, the sheet grows by 50 rows so that Row
        ' is an existing index for AddRows.
        If Row >= mSpd1.RowCount Then
            mSpd1.RowCount += 50
        End If

        mSpd1.AddRows(Row, Lines.Length)

        For i As Integer = 0 To UBound(Lines)
            mSpd1.Cells(Row, mSpd1.Columns("내용").Index).Value = Lines(i)
            Row += 1
        Next

        mSpd1.SetActiveCell(Row, mSpd1.Columns("내용").Index)
        ' Scrolls so the new active row sits about four rows below the top of the viewport.
        sprNeyong1.SetViewportTopRow(0, Row - 4)
        sprNeyong1.Focus()

        mSpd1 = Nothing
    End Sub

    ''' <summary>
    ''' The row count follows NurseString1 only. Line i of NurseString2 goes into "내용2" of the same
    ''' row when it exists and is not empty. Example: 2 problem lines and 3 activity lines give 2
    ''' rows, and the third activity line is not written.
    ''' </summary>
    Private Sub LineDataAdd(NurseString1 As String, NurseString2 As String, Row As Integer)
        Dim Lines1() As String
        Lines1 = Split(Replace(NurseString1, Chr(13), ""), Chr(10))

        Dim Lines2() As String
        Lines2 = Split(Replace(NurseString2, Chr(13), ""), Chr(10))


        Dim mSpd1 As SheetView = sprNeyong1.Sheets(0)
        If Row = -1 Then
            Row = 0
        End If
        If Row >= mSpd1.RowCount Then
            mSpd1.RowCount += 50
        End If

        mSpd1.AddRows(Row, Lines1.Length)

        For i As Integer = 0 To UBound(Lines1)
            mSpd1.Cells(Row, mSpd1.Columns("내용").Index).Value = Lines1(i)

            If i <= UBound(Lines2) AndAlso Lines2(i).Length > 0 Then mSpd1.Cells(Row, mSpd1.Columns("내용2").Index).Value = Lines2(i)

            Row += 1
        Next

        mSpd1.SetActiveCell(Row, mSpd1.Columns("내용").Index)
        sprNeyong1.SetViewportTopRow(0, Row - 4)
        sprNeyong1.Focus()

        mSpd1 = Nothing
    End Sub

    ''' <summary>
    ''' Saves without moving to the next chart.
    ''' </summary>
    Public Function mSave(Optional NotMsg As Boolean = False) As Boolean
        Return mSave(NotMsg, False)
    End Function

    Public Function mSave(NotMsg As Boolean, [Next] As Boolean) As Boolean
        ' Cleared before any check, so EditExists is False after every call, including calls that
        ' return early.
        EditExists = False

        If CurrentRecord.Chart = "" Then
            Msg("환자를 먼저 선택해주세요.", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        ' Only a trimmed aInsert of exactly "1" allows saving.
        If Trim(CurrentUser.aInsert) <> "1" Then
            Msg(CurrentUser.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        Dim Done As Boolean = False
        ' Mode 0 saves the nursing grid for CurrentRecord.Ymd and other modes call nsSave1. Both
        ' run under Transaction on DbConnection, and mSearch reloads only when Done is True.
        If OptionIndex = 0 Then
            Done = Transaction(DbConnection, Function() nsSave(CurrentRecord.Ymd))
            If Done Then mSearch()
        Else
            Done = Transaction(DbConnection, Function() nsSave1())
            If Done Then mSearch()
        End If

        If Done Then
            ToastNotification.Show(Me, "저장되었습니다.", eToastPosition.MiddleCenter)
            ' frmJdIb is optional. When it is set, its date colouring for Ymd is refreshed, and
            ' with Next the following chart is loaded for the same Yuhyung.
            If frmJdIb IsNot Nothing Then
                Call frmJdIb.SetColor_BsDataExists(CurrentRecord.Ymd)
                If [Next] Then
                    Call frmJdIb.NextChartLoad(CurrentRecord.Chart, CurrentRecord.Yuhyung)
                End If
            End If
        End If

        Return Done
    End Function

    Public Sub mPrint()
        ' The print object is created before saving and is bound to the chart, date and admission
        ' date at that moment.
        Dim objPrintSpread = modCommon.DllReflection("cspEMRManagement.dll", "clsSprDisp", CurrentRecord.Chart, CurrentRecord.Ymd, CurrentRecord.Ibymd)
        ' The result of mSave is not checked, so printing of the single day Ymd proceeds either
        ' way.
        Call mSave(True)
        objPrintSpread.nsFormDisplay(CurrentRecord.Ymd, CurrentRecord.Ymd, NursingTable)
    End Sub

    ''' <summary>
    ''' Returns False only when a check reports a conflict and the user answers No. The schedule
    ''' check runs only when Setup153 is "Y" (any case); the stay-over check always runs. Each
    ''' prompt shows Reason after its check.
    ''' </summary>
    Friend Shared Function PTSchedule_Check(Chart As String, Suname As String, Ymd As String, nsTime As String) As Boolean
        Dim Reason As String = ""
        If UCase(WSREC.Setup153) = "Y" Then
            If ptScheduleCheck(Chart, Ymd, nsTime, Reason) Then
                If Msg(Suname & "님은 " & Reason & vbCrLf & vbCrLf & "그래도 계속하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                    Return False
                End If
            End If
        End If

        If stayOverCheck(Chart, Ymd, nsTime, Reason) Then
            If Msg(Suname & "님은 " & Reason & vbCrLf & vbCrLf & "그래도 계속하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds one record with Shift "D" and Dup 1, checks the signature, picks the next Dup,
    ''' inserts into NsTbl, logs it and requests certification. It is shared, so the user, the sign
    ''' key and all patient fields come from the caller rather than from CurrentRecord.
    ''' </summary>
    Public Shared Function nsSave_inTime(mUsrR As cspVarSetup.clsVarSetup.userRecord, EMRSIGN As Integer, EMRSignAuto As String, Saup As String, Chart As String, Yuhyung As String, Jinchal As String, Suname As String, Sex As String, Age As String, Ymd As String, Time As String, Fymd As String, bsCode As String, Nurse As String, Username As String, Neyong1 As String, Neyong2 As String,
                                         Optional NsEtc3 As String = "", Optional NsTbl As String = "ns") As Boolean
        Dim nsR As NursingRecord
        nsR = New NursingRecord With {
            .Saup = Saup,
            .Chart = Chart,
            .Yuhyung = Yuhyung,
            .Jinchal = Jinchal,
            .Suname = Suname,
            .Sex = Sex,
            .Age = Age,
            .Ymd = Ymd,
            .Time = Time,
            .Ibymd = Fymd,
            .bsCode = bsCode,
            .Nurse = Nurse,
            .USERNAME = Username,
            .Neyong1 = Neyong1,
            .Neyong2 = Neyong2,
            .Shift = "D",
            .Dup = 1,
            .Etc3 = NsEtc3
        }

        ' A failed signature check returns before any database read or write.
        If EMRSignCheck("저장", nsR.Ymd, mUsrR, EMRSIGN, EMRSignAuto, Nothing) = False Then
            Return False
        End If

        Dim SQL As String
        Dim iDup As Integer
        Dim dt As DataTable

        ' Dup is MAX(ns_dup)+1 over non-discontinued rows for the chart and date. When Setup153 is
        ' "Y", rows with a non-empty ns_etc2 and ns_etc3 = '0' are excluded. Example: max 3 gives
        ' Dup 4. With no rows MAX is NULL, Val("") is 0, and Dup stays 1.
        iDup = -1
        SQL = "SELECT MAX(ns_dup) maxdup FROM " & NsTbl
        SQL &= " WHERE ns_chart = '" & SqlText(nsR.Chart) & "'"
        SQL &= " AND ns_ymd =  '" & SqlText(nsR.Ymd) & "'"
        SQL &= " AND ns_dc <> '1' "
        If UCase(WSREC.Setup153) = "Y" Then
            SQL &= " AND NOT ( ns_etc2 <> '' AND ns_etc3 = '0' ) "
        End If
        SQL &= "ORDER BY ns_time " & If(WSREC.GanhoDESC, "DESC", "ASC") & ", ns_auto"
        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            iDup = Val(dt.Rows(0)("maxdup") & "")
        End If
        If iDup > 0 Then nsR.Dup = iDup + 1

        dt.Dispose()
        dt = Nothing

        ' Two Chr(5)-delimited strings hold patient/admission fields and record fields, built
        ' before the insert so they carry no ns_auto. They reach Ns_Cert_End positionally as
        ' xmlNsInjuk and xmlNs.
        Dim logXn1 As String = nsR.Saup & Chr(5) & nsR.Chart & Chr(5) & nsR.Ibymd & Chr(5) & nsR.Ymd & Chr(5) & nsR.Yuhyung & Chr(5) & nsR.Jinchal & Chr(5) & nsR.Suname & Chr(5) & Chr(5) & Chr(5) & ""
        Dim logXo1 As String = nsR.Dup & Chr(5) & nsR.Time & Chr(5) & nsR.Nurse & Chr(5) & nsR.Neyong1 & Chr(5) & nsR.Neyong2 & Chr(5) & nsR.USERNAME & Chr(5) & Chr(5) & Chr(5) & ""

        ' The new key is also copied to modEMRWardRecord.nsR.Auto. The log call always names "ns",
        ' even when NsTbl differs.
        nsR.Auto = Ns_Replace(nsR, nsR.Dup, EMRSignAuto, NsTbl)
        modEMRWardRecord.nsR.Auto = nsR.Auto
        nsLogsInsertFromAuto(nsR.Auto, "A", "ns")

        ' EMRCertAdd is always True here, so whether certification happens depends only on the
        ' user's certificate settings.
        Ns_Cert_End(NsTbl, True, logXn1, logXo1, mUsrR, nsR.Saup, nsR.Chart, nsR.Suname, nsR.Ymd, nsR.Jinchal, nsR.Sex, nsR.Age, nsR.bsCode, New List(Of String) From {nsR.Auto}, "01")
        Return True
    End Function

    Private Function nsSave(Ymd As String) As Boolean
        If EMRSignCheck("저장", Ymd, CurrentUser, EMRSIGN, EMRSignAuto, EMRSignFile) = False Then
            Return False
        End If

        Dim nsR As NursingRecord
        nsR = New NursingRecord

        Dim SQL As String

        Dim i As Integer
        Dim Time As String

        '시간 체크 먼저
        Dim All_Record_Empty As Boolean = True
        Dim All_DC_Record As Boolean = False

        With sprNurseRecord.Sheets(0)
            ' The first pass only validates. Rows that are hidden or have no time are skipped, and
            ' one No answer aborts the save before anything is written.
            For i = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If .Rows(i).Visible = False Then Continue For

                Time = Replace(Trim(.Cells(i, .Columns("시간").Index).Text), ":", "")
                If Trim(Time) = "" Then
                    Continue For
                End If

                If Val(.Cells(i, .Columns("nsAuto").Index).Value) <> 0 Then
                    All_DC_Record = True
                End If

                All_Record_Empty = False

                If PTSchedule_Check(CurrentRecord.Chart, CurrentRecord.Suname, Ymd, Time) = False Then
                    Return False
                End If
            Next
        End With

        ' The log kind is One when no timed row exists and Trim when an existing row was seen;
        ' otherwise it stays None. It is handed to CertRequest.
        Dim logDiv As SaveLogKind = SaveLogKind.None
        If All_Record_Empty Then
            logDiv = SaveLogKind.One
        ElseIf All_DC_Record Then
            logDiv = SaveLogKind.Trim
        End If

        Dim ListNsAuto As New List(Of String)
        Dim EMRCert As Boolean = False
        Dim ListAuto As New List(Of String)
        Dim Dup As Integer = 0

        With sprNurseRecord.Sheets(0)
            ' The walk direction follows GanhoDESC, and Dup is assigned in walk order, so with
            ' GanhoDESC the bottom row gets Dup 1.
            For i = If(WSREC.GanhoDESC, .GetLastNonEmptyRow(NonEmptyItemFlag.Data), 0) To If(WSREC.GanhoDESC, 0, .GetLastNonEmptyRow(NonEmptyItemFlag.Data)) Step If(WSREC.GanhoDESC, -1, 1)
                ' spreadToTypeNs fills nsR from row i. Rows it rejects are skipped and receive no
                ' Dup.
                If spreadToTypeNs(i, nsR, Ymd, CurrentUser.Name, nShift) = False Then Continue For

                ' Hidden rows are treated as removals. Only rows with a saved key are
                ' discontinued, logged "D" and listed for certification; unsaved hidden rows are
                ' simply dropped.
                If .Rows(i).Visible = False Then
                    If nsR.Auto <> 0 Then
                        Ns_DC_Update(nsR.Auto)
                        nsLogsInsertFromAuto(nsR.Auto, "D", "ns")
                        ListAuto.Add(nsR.Auto)

                        ListNsAuto.Add(nsR.Auto)
                        ' Linked nsdrg rows are discontinued too, but only when Weibgu is not "2",
                        ' Setup153 is "Y" and the record's Saup has kSetup4 "Y".
                        If CurrentRecord.Weibgu <> "2" And UCase(WSREC.Setup153) = "Y" And UCase(PatientSetupRecords(nsR.Saup).kSetup4) = "Y" Then
                            SQL = " UPDATE nsdrg SET "
                            SQL &= " nsd_dc = '1', "
                            SQL &= " nsd_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                            SQL &= " nsd_dcsign = '" & SqlText(EMRSignAuto) & "', "
                            SQL &= " nsd_dcuser = '" & SqlText(CurrentUser.ID) & "' "
                            SQL &= " WHERE nsd_nsauto = " & nsR.Auto & " "
                            SQL &= " AND nsd_dc <> '1' "
                            Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
                        End If
                    End If
                    Continue For
                End If

                ' Only visible, accepted rows are counted, so surviving records are renumbered
                ' 1..n on every save.
                Dup += 1

                Dim logXnAdd As Boolean = False
                ' New rows are inserted and always count as changes. Existing rows are always
                ' updated so their Dup follows the new order. They are logged "U" and trigger
                ' certification only when time, contents, nurse or Etc4 (compared with oImportant)
                ' differ from the loaded values.
                If nsR.Auto = 0 Then
                    logXnAdd = True
                    nsR.Auto = Ns_Replace(nsR, Dup, EMRSignAuto, NursingTable)
                    nsLogsInsertFromAuto(nsR.Auto, "A", "ns")
                    ListAuto.Add(nsR.Auto)
                Else
                    If Trim(nsR.Time) <> Trim(nsR.oTime) _
                    Or Trim(nsR.Neyong1) <> Trim(nsR.oNeyong1) _
                    Or Trim(nsR.Neyong2) <> Trim(nsR.oNeyong2) _
                    Or Trim(nsR.Nurse) <> Trim(nsR.oNurse) _
                    Or Trim(nsR.Etc4) <> Trim(nsR.oImportant) Then
                        logXnAdd = True
                    End If
                    Ns_Update(nsR, Dup)
                    If logXnAdd Then
                        nsLogsInsertFromAuto(nsR.Auto, "U", "ns")
                    End If

                    ListAuto.Add(nsR.Auto)

                End If

                If logXnAdd Then
                    EMRCert = True
                End If
            Next
        End With

        ' Certification is requested when any row was added or changed, or any row was
        ' discontinued. ListNsAuto holds only the discontinued keys.
        If EMRCert OrElse ListNsAuto.Count > 0 Then
            Call CertRequest(logDiv, Ymd, ListNsAuto)
        End If
        Return True

    End Function

    ''' <summary>
    ''' Returns the highest ns_auto among non-discontinued rows in table "ns" with exactly this
    ''' chart, date and time, or 0 when there is none.
    ''' </summary>
    Public Shared Function nsAutoSeek(Chart As String, Ymd As String, nsTime As String) As Double
        Dim SQL As String
        Dim dt As DataTable

        SQL = "SELECT ns_auto AS nsauto FROM ns "
        SQL = SQL & " WHERE ns_chart = '" & SqlText(Chart) & "' "
        SQL = SQL & "  AND ns_ymd = '" & SqlText(Ymd) & "' "
        SQL = SQL & "  AND ns_time = '" & SqlText(nsTime) & "' "
        SQL = SQL & "  AND ns_dc <> '1' "
        SQL = SQL & "  ORDER BY ns_auto DESC "
        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If dt.Rows.Count = 0 Then dt = Nothing : Return 0

        Dim Nsauto As Double = dt.Rows(0).Item("nsAuto")
        dt = Nothing

        Return Nsauto
    End Function

    ''' <summary>
    ''' Nothing becomes "", and the result is escaped by MySqlHelper for use inside the
    ''' single-quoted literals below.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Weibgu "2" selects "nso"; every other value selects "ns".
    ''' </summary>
    Private ReadOnly Property NursingTable() As String
        Get
            Return If(CurrentRecord.Weibgu <> "2", "ns", "nso")
        End Get
    End Property

    ''' <summary>
    ''' ns_auto is sent as Null so the database assigns a fresh key. Ns_Replace starts at 0 and is
    ''' passed to My_EXECUTE, and callers use the returned value as the new row's ns_auto. The
    ''' column and value lists are positional, so a new column needs a value at the same position.
    ''' The insert stamps ns_indate and ns_insign and sets ns_dc to '0'.
    ''' </summary>
    Friend Shared Function Ns_Replace(nsR As NursingRecord, Dup As Integer, EMRSignAuto As String, Optional NsTbl As String = "ns") As Long
        Dim SQL As String
        Ns_Replace = 0

        SQL = "REPLACE INTO " & NsTbl & "("
        SQL = SQL & " ns_auto, ns_saup, ns_chart, ns_ibymd, ns_ymd, ns_dup, ns_time, ns_teymd, "
        SQL = SQL & " ns_yuhyung, ns_bscode, ns_jinchal, ns_suname, ns_jumin, ns_nurse, ns_weymd, ns_neyong1, "
        SQL = SQL & " ns_neyong2, ns_username, ns_ntpsauto, ns_etc1, ns_etc2, ns_etc3, ns_etc4, ns_etc5, "
        SQL = SQL & " ns_dc, ns_neyong1rtf, ns_neyong2rtf, ns_indate, ns_update, ns_dcdate, ns_upuser, ns_dcuser, "
        SQL = SQL & " ns_insign, ns_upsign, ns_dcsign, ns_incert, ns_upcert, ns_dccert, ns_etc6, ns_etc7, "
        SQL = SQL & " ns_etc8, ns_etc9, ns_etc10, ns_shift "
        SQL = SQL & " ) VALUES ( "
        SQL = SQL & "  Null, '" & SqlText(nsR.Saup) & "', '" & SqlText(nsR.Chart) & "', '" & SqlText(nsR.Ibymd) & "', '" & SqlText(nsR.Ymd) & "', '" & Dup & "', '" & SqlText(nsR.Time) & "', '" & SqlText(nsR.Teymd) & "', "
        SQL = SQL & " '" & SqlText(nsR.Yuhyung) & "', '" & SqlText(nsR.bsCode) & "', '" & SqlText(nsR.Jinchal) & "', '" & SqlText(nsR.Suname) & "', '', '" & SqlText(nsR.Nurse) & "', '', " & " '" & SqlText(nsR.Neyong1) & "', "
        SQL = SQL & " '" & SqlText(nsR.Neyong2) & "', '" & SqlText(nsR.USERNAME) & "', " & nsR.ntpsAuto & ", '" & SqlText(nsR.Etc1) & "', '', '" & SqlText(nsR.Etc3) & "', '" & SqlText(nsR.Etc4) & "', '', "
        SQL = SQL & " '0', '', '', DATE_FORMAT(Now(), '%Y%m%d%H%i%s'), '', '', '', '', "
        SQL = SQL & " '" & SqlText(EMRSignAuto) & "', Null, Null, '', '', '', '', '', "
        SQL = SQL & " '', '', '', '" & SqlText(nsR.Shift) & "' ) "

        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir, Ns_Replace)
    End Function

    ''' <summary>
    ''' Only non-discontinued rows are changed. The update stamps ns_update, ns_upsign and ns_upuser
    ''' along with the new time, Dup, contents and Etc4.
    ''' </summary>
    Private Sub Ns_Update(nsR As NursingRecord, Dup As Integer)
        Dim SQL As String

        SQL = " UPDATE " & NursingTable & " SET "
        SQL = SQL & " ns_time = '" & SqlText(nsR.Time) & "', "
        SQL = SQL & " ns_dup = " & Dup & ", "
        SQL = SQL & " ns_neyong1 = '" & SqlText(nsR.Neyong1) & "', "
        SQL = SQL & " ns_neyong2 = '" & SqlText(nsR.Neyong2) & "', "
        SQL = SQL & " ns_etc4 = '" & SqlText(nsR.Etc4) & "', "
        SQL = SQL & " ns_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
        SQL = SQL & " ns_upsign = '" & SqlText(EMRSignAuto) & "', "
        SQL = SQL & " ns_upuser = '" & SqlText(CurrentUser.ID) & "' "
        SQL = SQL & " WHERE ns_auto = " & nsR.Auto & " "
        SQL = SQL & " AND ns_dc <> '1' "
        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Soft delete: the row stays but gets ns_dc '1'. The ns_dc &lt;&gt; '1' guard keeps the first
    ''' discontinue stamp on repeated calls.
    ''' </summary>
    Private Sub Ns_DC_Update(nsAuto As Integer)
        Dim SQL As String

        SQL = " UPDATE " & NursingTable & " SET "

        SQL = SQL & " ns_dc = '1', "
        SQL = SQL & " ns_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
        SQL = SQL & " ns_dcsign = '" & SqlText(EMRSignAuto) & "', "
        SQL = SQL & " ns_dcuser = '" & SqlText(CurrentUser.ID) & "' "
        SQL = SQL & " WHERE ns_auto = " & nsAuto & " "
        SQL = SQL & " AND ns_dc <> '1' "
        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Marks the listed rows with ns_etc5 '2'. Keys are joined unquoted, so {"101","102"} becomes
    ''' IN (101, 102). The list must be set and hold at least one key.
    ''' </summary>
    Friend Shared Sub Ns_Cert_Update(Optional ListNsAuto As List(Of String) = Nothing, Optional NsTbl As String = "ns")
        Dim SQL As String

        SQL = "UPDATE " & NsTbl & " SET "
        SQL = SQL & " ns_etc5 = '2' "
        SQL = SQL & " WHERE 1=1 "

        SQL = SQL & " AND ns_auto IN (" & Join(ListNsAuto.ToArray, ", ") & ")"

        SQL = SQL & " AND ns_dc <> '1' "
        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Fills patient and user arguments from CurrentRecord, CurrentUser and NursingTable.
    ''' </summary>
    Private Sub Ns_Cert_End(EMRCertAdd As Boolean, xmlNsInjuk As String, xmlNs As String, Ymd As String, Optional ListNsAuto As List(Of String) = Nothing, Optional ecType As String = "01")
        Ns_Cert_End(NursingTable, EMRCertAdd, xmlNsInjuk, xmlNs, CurrentUser, CurrentRecord.Saup, CurrentRecord.Chart, CurrentRecord.Suname, Ymd, CurrentRecord.Jinchal, CurrentRecord.Sex, CurrentRecord.Nai, CurrentRecord.bsCode, ListNsAuto, ecType)
    End Sub

    ''' <summary>
    ''' Proceeds only when EMRCertAdd is True and either certYes is set or certIndex is 3, and then
    ''' only for certIndex 1 to 3. Example: certYes False with certIndex 2 does nothing. The SMS
    ''' flag is False for index 3 and True for 1 and 2, and rows are marked only when Request
    ''' returns True.
    ''' </summary>
    Private Shared Sub Ns_Cert_End(NsTbl As String, EMRCertAdd As Boolean, xmlNsInjuk As String, xmlNs As String, mUsrR As cspVarSetup.clsVarSetup.userRecord, Saup As String, Chart As String, Suname As String, Ymd As String, Jinchal As String, Sex As String, Nai As String, bsCode As String, Optional ListNsAuto As List(Of String) = Nothing, Optional ecType As String = "01")
        If (mUsrR.certYes Or (Not mUsrR.certYes And mUsrR.certIndex = 3)) And EMRCertAdd Then
            Select Case mUsrR.certIndex
                Case 1, 2, 3
                    Dim Sms As Boolean = False
                    Dim xmlData As String

                    Dim objAuth = modCommon.DllReflection("cspEMRAuth.dll", "clsEMRAuth")
                    xmlData = objAuth.xmlMakingNs(Chart, Ymd, xmlNsInjuk, xmlNs, APPPATH)
                    If mUsrR.certIndex = 3 Then
                        Sms = False
                    Else
                        Sms = True
                    End If
                    If clsCert.Request(mUsrR, "02", "01", Saup, "1", Chart, Jinchal, Ymd, 0, "간호기록", Suname, Sex, Nai, bsCode, xmlData, Sms, ecType) = True Then
                        Call Ns_Cert_Update(ListNsAuto, NsTbl)
                    End If
            End Select
        End If
    End Sub

End Class
