Imports cspModCommon.modCommon

Partial Public Class frmTreatment
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Returns the next jy_dup number for the current patient's visit. It takes the highest jy_dup
    ''' among rows matching the business unit, chart, yuhyung, jinchal and date, with jy_weibgu '1'
    ''' and jy_dc not '1', and adds one. For example, existing values 1, 2 and 4 give 5.
    ''' </summary>
    Private Function jyDupSeek(ByVal JyTbl As String) As Integer
        Dim SQL As String
        Dim dt As DataTable

        ' The table is supplied by the caller, so the same lookup serves whichever monthly table
        ' is passed in.
        SQL = " SELECT IFNULL(MAX(jy_dup), 0) AS dup FROM " & JyTbl & " "
        SQL += " WHERE jy_saup = '" & CurrentPatient.Saup & "' "
        SQL += " AND jy_weibgu = '1' "
        SQL += " AND jy_chart = '" & CurrentPatient.Chart & "' "
        SQL += " AND jy_yuhyung = '" & CurrentPatient.Yuhyung & "' "
        SQL += " AND jy_jinchal = '" & CurrentPatient.Jinchal & "' "
        SQL += " AND jy_ymd = '" & CurrentPatient.Ymd & "' "
        SQL += " AND jy_dc <> '1' "

        dt = My_SELECT(DbConnection, SQL, DBNAME & CurrentPatient.Saup)
        ' With no matching rows, IFNULL already turns MAX into 0. These two fallbacks also give 1
        ' if no row or a null comes back, so numbering starts at 1.
        If dt.Rows.Count = 0 Then
            jyDupSeek = 1
        ElseIf dt.Rows(0).IsNull("dup") Then
            jyDupSeek = 1
        Else
            ' Val turns the aggregate into a number whatever type the provider returns it as.
            jyDupSeek = Val(dt.Rows(0)("dup")) + 1
        End If
        dt = Nothing

    End Function

    ''' <summary>
    ''' Removes one entry identified by jyAuto and ysCode, always limited to the current patient's
    ''' chart. The jy row is deleted, while the sy row is kept and marked as deleted. The ji and md
    ''' rows are deleted only when their setup flags are on. The remaining parameters play no part
    ''' in the statements.
    ''' </summary>
    Private Sub jyDelete(ByVal jyAuto As Double, _
                         ByVal jrAuto As Double, _
                         ByVal ysCode As String, _
                         ByVal ysMyung As String, _
                         ByVal Ilto As Double, _
                         ByVal Gonghyu As String, _
                         ByVal Nurse As String, _
                         ByVal cTime As String)

        ' Each table name joins the configured directory prefix, the business unit, a type suffix
        ' and the year-month part (the first six characters) of the visit date.
        Dim JyTbl As String = WSREC.JinryoDir & CurrentPatient.Saup & ".jy" & Strings.Left(CurrentPatient.Ymd, 6)
        Dim SyTbl As String = WSREC.JinryoDir & CurrentPatient.Saup & ".sy" & Strings.Left(CurrentPatient.Ymd, 6)
        Dim JiTbl As String = WSREC.JinryoDir & CurrentPatient.Saup & ".ji" & Strings.Left(CurrentPatient.Ymd, 6)

        Dim SQL As String

        SQL = " DELETE FROM " & JyTbl & " "
        SQL += " WHERE jy_auto = " & jyAuto & " "
        SQL += " AND jy_chart = '" & CurrentPatient.Chart & "' "
        SQL += " AND jy_yscode = '" & ysCode & "' "
        My_EXECUTE(DbConnection, SQL, DBNAME & CurrentPatient.Saup)

        ' Sets sy_gubun to 'D' and stamps the deleting user and the server time as yyyyMMddHHmmss,
        ' so the row stays queryable as history.
        SQL = " UPDATE " & SyTbl & " SET "
        SQL += " sy_gubun = 'D', "
        SQL += " sy_deleteuser = '" & USERNAME & "', "
        SQL += " sy_deletetime = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
        SQL += " WHERE sy_jyauto = " & jyAuto & " "
        SQL += " AND sy_chart = '" & CurrentPatient.Chart & "' "
        SQL += " AND sy_yscode = '" & ysCode & "' "
        My_EXECUTE(DbConnection, SQL, DBNAME & CurrentPatient.Saup)

        ' UCase makes the flag test case-insensitive, so 'y' and 'Y' both enable this step.
        If UCase(WSREC.Setup204) = "Y" Then
            SQL = " DELETE FROM " & JiTbl & " "
            ' The ji rows refer back to the entry through jy_oauto rather than jy_auto.
            SQL += " WHERE jy_oauto = " & jyAuto & " "
            SQL += " AND jy_chart = '" & CurrentPatient.Chart & "' "
            SQL += " AND jy_yscode = '" & ysCode & "' "
            My_EXECUTE(DbConnection, SQL, DBNAME & CurrentPatient.Saup)
        End If

        If UCase(WSREC.Setup206) = "Y" Then
            ' The md table is reached through WSREC.DBDir, not through the per-business-unit
            ' database used by the statements above.
            SQL = " DELETE FROM md "
            SQL += " WHERE md_jyauto = " & jyAuto & " "
            SQL += " AND md_chart = '" & CurrentPatient.Chart & "' "
            SQL += " AND md_yscode = '" & ysCode & "' "
            My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes the nursing and treatment record for the current patient
    ''' and selected shift, and reloads the grid.
    ''' </summary>
    Public Sub mDelete()
        ' If no chart is selected, a message is shown and the method returns before any query
        ' runs.
        If Trim(CurrentPatient.Chart) = "" Then
            Msg("선택된 환자가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' The shift is the first character of the combo text, and only D, E or N in either case is
        ' accepted.
        Dim nShift As String = Strings.Left(cmbShift.Text, 1)
        If Not (UCase(nShift) = "D" Or UCase(nShift) = "E" Or UCase(nShift) = "N") Then
            Msg("근무시간을 잘 못 선택하셨습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim dt As DataTable = Nothing
        Dim SQL As String
        Dim ntpAuto As Integer
        ' Any answer other than No goes ahead with the deletion.
        If Not Msg(CurrentPatient.Suname & "(" & CurrentPatient.Chart & ")님의 간호및 처치기록지를 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
            SQL = " SELECT ntp_auto FROM ntp "
            SQL += " WHERE ntp_ymd = '" & CurrentPatient.Ymd & "' "
            SQL += " AND ntp_ibymd = '" & CurrentPatient.Ibymd & "' "
            SQL += " AND ntp_chart = '" & CurrentPatient.Chart & "' "
            SQL += " AND ntp_shift = '" & nShift & "' "
            dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
            ' Only the first matching ntp row is handled. Its header is deleted first, and then
            ' its ntps detail rows keyed by the same ntp_auto.
            If dt.Rows.Count > 0 Then
                ntpAuto = dt.Rows(0)("ntp_auto")

                SQL = " DELETE FROM ntp "
                SQL += " WHERE ntp_auto = " & ntpAuto & " "
                My_EXECUTE(DbConnection, SQL, WSREC.DBDir)

                SQL = " DELETE FROM ntps "
                SQL += " WHERE ntps_ntpauto = " & ntpAuto & " "
                My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
            End If
            dt = Nothing

            ' The reload runs even when no record was found, so the grid always reflects the
            ' selected shift afterwards.
            Call NTPLoad()
        End If
    End Sub

    ''' <summary>
    ''' Creates clsSprDisp from cspEMRManagement.dll through DllReflection, passing the chart, visit
    ''' date and admission date. It calls mSave before the late-bound ntpFormDisplay call.
    ''' </summary>
    Public Sub mPrint()
        ' 차트 출력

        Dim oPrint = DllReflection("cspEMRManagement.dll", "clsSprDisp", New String() {CurrentPatient.Chart, CurrentPatient.Ymd, CurrentPatient.Ibymd})
        Call mSave(False)
        oPrint.ntpFormDisplay(Nothing, Nothing, False)
    End Sub

    ''' <summary>
    ''' Calling this has no effect.
    ''' </summary>
    Public Sub mCancel()

    End Sub

    ''' <summary>
    ''' Looks up the ntp record by date, shift and chart; unlike mDelete, the admission date is not
    ''' part of this lookup. With no record, the code template is loaded into the grid; otherwise
    ''' NTPSLoad receives the stored ntp_auto. Either way, the patient list colours are refreshed
    ''' afterwards.
    ''' </summary>
    Private Sub NTPLoad()
        Dim SQL As String
        Dim dt As DataTable
        Dim nShift As String = Strings.Left(cmbShift.Text, 1)
        Dim ntpAuto As Integer
        Dim NurseName As String

        SQL = " SELECT ntp_auto, ntp_nurse FROM ntp"
        SQL += " WHERE ntp_ymd = '" & CurrentPatient.Ymd & "' "
        SQL += " AND ntp_shift = '" & nShift & "' "
        SQL += " AND ntp_chart = '" & CurrentPatient.Chart & "' "
        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            Call NTPCodeLoad()
        Else
            ntpAuto = dt.Rows(0)("ntp_auto")
            Call NTPSLoad(ntpAuto)
        End If
        dt.Dispose()
        dt = Nothing

        Call PatientList_ForecolorSetting(nShift)
    End Sub

#Region " Patient List Forecolor Setting "
    ''' <summary>
    ''' The colour update runs only under the two ward program names. Any exception from it is
    ''' swallowed, so a failure there cannot stop NTPLoad.
    ''' </summary>
    Private Sub PatientList_ForecolorSetting(ByVal nShift As String)
        If Public_Main.PGNAME = "병동등록" Or Public_Main.PGNAME = "병동기록지" Then
            Try
                '입원처방
                Public_Main.frmJd_ib.SetColor_BsDataExists(CurrentPatient.Ymd, nShift)
            Catch ex As Exception

            End Try

        End If
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the grid from ntpcode, one row per code, ordered by section and then by dup. Column
    ''' 0 is merged across consecutive rows that share a section.
    ''' </summary>
    Private Sub NTPCodeLoad()
        Dim SQL As String
        Dim dt As DataTable

        Dim OldSection As String = ""
        Dim GroupStartRow, GroupRowCount As Integer

        ' Rows are cleared first, so an empty ntpcode table leaves the grid empty.
        TreatmentSpread.Sheets(0).RowCount = 0

        SQL = " SELECT * FROM ntpcode "
        SQL += " ORDER BY ntpc_section ASC, ntpc_dup ASC "
        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Sub
        End If

        Dim curRow As Integer = 0
        With TreatmentSpread.Sheets(0)
            .RowCount = dt.Rows.Count
            For Each R As DataRow In dt.Rows
                Dim nSection As String = Trim(R("ntpc_section") & "")
                Dim nDup As Integer = R("ntpc_dup")
                Dim nSectionName As String = Trim(R("ntpc_sectionname") & "")
                Dim nCode As String = Trim(R("ntpc_code") & "")
                Dim nMyung As String = Trim(R("ntpc_myung") & "")
                Dim nFeedBack As String = Trim(R("ntpc_feedback") & "")
                Dim nYsCode As String = Trim(R("ntpc_yscode") & "")
                Dim nYsMyung As String = Trim(R("ntpc_ysmyung") & "")
                Dim nCount As Integer = R("ntpc_count")


                ' The quantity defaults to 1 unless ntpc_etc1 is numeric. A numeric value passes
                ' through CSng, so it is held at single precision before being stored as a Double.
                Dim nYoungRyang As Double = 1.0
                If IsNumeric(Trim(R("ntpc_etc1") & "")) Then
                    nYoungRyang = CSng(Trim(R("ntpc_etc1") & ""))
                End If

                ' A change of section closes the previous group, and column 0 is spanned over it
                ' only if the group has more than one row. For sections A, A, A, B, reaching B
                ' spans rows 0 to 2 and starts a new group at row 3.
                If Not Trim(OldSection) = Trim(nSection) Then
                    If GroupRowCount > 1 Then
                        .AddSpanCell(GroupStartRow, 0, GroupRowCount, 1)
                    End If

                    OldSection = Trim(nSection)
                    GroupStartRow = curRow
                    GroupRowCount = 0
                End If

                .Cells(curRow, .Columns("시행분류").Index).Value = nSectionName
                .Cells(curRow, .Columns("시행명칭").Index).Value = nMyung
                ' The related code, name and both quantity columns are filled only for feedback
                ' '1' codes; other rows leave them blank.
                If nFeedBack = "1" Then
                    .Cells(curRow, .Columns("관련코드").Index).Value = nYsCode
                    .Cells(curRow, .Columns("관련코드명").Index).Value = nYsMyung
                    .Cells(curRow, .Columns("용량").Index).Value = nYoungRyang
                    .Cells(curRow, .Columns("용량.").Index).Value = nYoungRyang
                End If
                .Cells(curRow, .Columns("구분").Index).Value = nSection
                .Cells(curRow, .Columns("시행코드").Index).Value = nCode
                .Cells(curRow, .Columns("FeedBack").Index).Value = nFeedBack
                .Cells(curRow, .Columns("ntpcDup").Index).Value = nDup
                .Cells(curRow, .Columns("Count").Index).Value = nCount

                curRow += 1
                GroupRowCount += 1
            Next

            ' The last group never meets a section change inside the loop, so it is spanned here
            ' instead.
            If GroupRowCount > 1 Then
                .AddSpanCell(GroupStartRow, 0, GroupRowCount, 1)
            End If

        End With

        dt = Nothing
    End Sub
End Class
