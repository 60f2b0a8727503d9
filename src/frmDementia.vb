' A form that lists, adds, edits and soft-deletes dementia test results for the current chart. The
' results are MMSE, CDR and GDS scores with start and end dates. Patient, admission and user
' context come from the object in Public_Main through the IT, JR and mUsrR properties, so
' Public_Main must be set before BaseLoad or any button runs. The save button holds the mode
' state: SaveMode sets its Text, which picks insert or update, and its Tag, which holds the record
' being edited. After each save or delete, the grid is rebuilt from dementiaresultlist by
' DementiaHistory.
Option Explicit On
Imports FarPoint.Win.Spread
Imports cspVarSetup.clsVarSetup
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread

Public Class frmDementia
    ''' <summary>
    ''' Holds one result row. Because it is a structure, each CType out of a Tag yields an
    ''' independent value, so editing one never changes the record stored in the grid.
    ''' DementiaHistory leaves Saup and Chart unset.
    ''' </summary>
    Private Structure DementiaRecord
        Dim Auto As Integer
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Symd As String
        Dim Eymd As String
        Dim MMSE As String
        Dim CDR As String
        Dim GDS As String
        Dim Nurse As String
    End Structure

    ''' <summary>
    ''' Set in Load, so the start-date handler only shifts the end date once the form has loaded.
    ''' </summary>
    Dim FormLoadChk As Boolean

    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        SpreadSetCursor(Me)

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        spr_Dementia.Sheets(0).RowCount = 0
    End Sub

    Private Sub frmDementia_Load(sender As Object, e As EventArgs) Handles Me.Load
        FormLoadChk = True
    End Sub

    ''' <summary>
    ''' Resets the entry fields to new-entry mode, then reloads the history for whatever JR
    ''' currently holds.
    ''' </summary>
    Public Sub BaseLoad()
        SaveMode()
        DementiaHistory()
    End Sub

    Private Sub btnCancel_Dementia_Click(sender As Object, e As EventArgs) Handles btnCancel_Dementia.Click
        SaveMode()
    End Sub

    ''' <summary>
    ''' Index 0 gives new-entry mode, with the button text 저장 and dates taken from the visit date.
    ''' Any other Index gives edit mode, with the button text 수정, the dates locked and the dates
    ''' taken from the record. When dmtR is omitted, its strings are Nothing, so the score boxes end
    ''' up empty.
    ''' </summary>
    Private Sub SaveMode(Optional ByVal Index As Integer = 0, Optional ByVal dmtR As DementiaRecord = Nothing)
        Select Case Index
            Case 0
                dtiSymd_Dementia.Enabled = True
                dtiEymd_Dementia.Enabled = True

                btnSave_Dementia.Text = "저장"
                btnSave_Dementia.BackColor = SystemColors.Highlight

                ' Val plus the "0000-00-00" format puts dashes into an 8-digit yyyyMMdd value so
                ' IsDate can test it. An empty or non-numeric value becomes 0, formats as
                ' "0000-00-00", fails IsDate and falls back to today.
                If IsDate(Format(Val(JR.Ymd), "0000-00-00")) Then
                    dtiSymd_Dementia.Value = CDate(Format(Val(JR.Ymd), "0000-00-00"))
                Else
                    dtiSymd_Dementia.Value = Date.Now
                End If

                ' The default end date is six months after the start. AddMonths clamps to the last
                ' valid day of the target month.
                dtiEymd_Dementia.Value = dtiSymd_Dementia.Value.AddMonths(6)
            Case Else
                dtiSymd_Dementia.Enabled = False
                dtiEymd_Dementia.Enabled = False

                btnSave_Dementia.Text = "수정"
                btnSave_Dementia.BackColor = Color.Green

                If IsDate(Format(Val(dmtR.Symd), "0000-00-00")) Then
                    dtiSymd_Dementia.Value = CDate(Format(Val(dmtR.Symd), "0000-00-00"))
                Else
                    dtiSymd_Dementia.Value = Date.Now
                End If

                ' If the stored end date is unreadable, it is rebuilt as start plus six months,
                ' matching new-entry mode.
                If IsDate(Format(Val(dmtR.Eymd), "0000-00-00")) Then
                    dtiEymd_Dementia.Value = CDate(Format(Val(dmtR.Eymd), "0000-00-00"))
                Else
                    dtiEymd_Dementia.Value = dtiSymd_Dementia.Value.AddMonths(6)
                End If
        End Select

        ' These run for both modes, so the "repeat" path through Index 0 carries the chosen row's
        ' scores into a new entry.
        txtMMSE_Dementia.Text = dmtR.MMSE
        txtCDR_Dementia.Text = dmtR.CDR
        txtGDS_Dementia.Text = dmtR.GDS

        ' The save handler reads this back in edit mode to keep Auto and Nurse.
        btnSave_Dementia.Tag = dmtR
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the current saup and chart, newest start date first. It skips rows
    ''' whose drl_dc is '1', which is how dementiaResultDelete hides deleted rows. With no chart,
    ''' the grid stays empty.
    ''' </summary>
    Private Sub DementiaHistory()
        spr_Dementia.Sheets(0).RowCount = 0

        Dim MSql As String
        Dim dt As DataTable
        Dim i As Integer
        If JR.Chart <> "" Then
            MSql = " SELECT * FROM dementiaresultlist "
            MSql &= " WHERE drl_saup = '" & SqlText(JR.Saup) & "' "
            MSql &= "  AND drl_chart = '" & SqlText(JR.Chart) & "' "
            MSql &= "  AND drl_dc <> '1' "
            MSql &= " ORDER BY drl_symd DESC, drl_weibgu "
            dt = My_SELECT(DbConnection, MSql, WSREC.DBDir)
            If dt.Rows.Count > 0 Then
                With spr_Dementia.Sheets(0)
                    ' The row count is sized up front. The counter i supplies the row index
                    ' because For Each has none.
                    .RowCount = dt.Rows.Count

                    For Each row As DataRow In dt.Rows
                        Dim dmtR As New DementiaRecord

                        dmtR.Auto = CInt(row("drl_auto"))
                        ' Appending "" turns a DBNull field into an empty string before Trim.
                        dmtR.Weibgu = Trim(row("drl_weibgu") & "")
                        dmtR.Symd = Trim(row("drl_symd") & "")
                        dmtR.MMSE = Trim(row("drl_mmse") & "")
                        dmtR.CDR = Trim(row("drl_cdr") & "")
                        dmtR.GDS = Trim(row("drl_gds") & "")
                        dmtR.Eymd = Trim(row("drl_eymd") & "")
                        dmtR.Nurse = Trim(row("drl_nurse") & "")

                        ' The record kept in column 0's Tag is what double-click and delete read
                        ' back, including the Auto key.
                        .Cells(i, 0).Tag = dmtR
                        ' A Weibgu of "1" shows the inpatient label; any other value, including
                        ' empty, shows outpatient.
                        .Cells(i, .Columns("외/입").Index).Value = IIf(dmtR.Weibgu = "1", "입원", "외래")
                        .Cells(i, .Columns("검사일자").Index).Value = Format(Val(dmtR.Symd), "0000-00-00")
                        .Cells(i, .Columns("MMSE").Index).Value = dmtR.MMSE
                        .Cells(i, .Columns("CDR").Index).Value = dmtR.CDR
                        .Cells(i, .Columns("GDS").Index).Value = dmtR.GDS
                        .Cells(i, .Columns("종료일자").Index).Value = Format(Val(dmtR.Eymd), "0000-00-00")
                        .Cells(i, .Columns("담당자").Index).Value = dmtR.Nurse

                        i += 1
                    Next
                End With
            End If
            dt = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Yes reuses the row's scores as a new entry with fresh dates. No opens the row for editing,
    ''' but only when its outpatient/inpatient code equals the current visit's. Cancel leaves the
    ''' form unchanged.
    ''' </summary>
    Private Sub spr_Dementia_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles spr_Dementia.CellDoubleClick
        With spr_Dementia.Sheets(0)
            If .RowCount = 0 Or JR.Chart = "" Then Exit Sub
            ' Rows without a record tag are ignored.
            If TypeOf .Cells(.ActiveRowIndex, 0).Tag Is DementiaRecord = False Then Exit Sub

            Dim RtnVal As DementiaRecord = CType(.Cells(.ActiveRowIndex, 0).Tag, DementiaRecord)
            Select Case Msg("해당건을 반복하시려면 Yes, 수정하시려면 No를 선택하세요.", MessageBoxButtons.YesNoCancel, 1, "")
                Case DialogResult.Yes
                    SaveMode(0, RtnVal)
                Case DialogResult.No
                    If JR.Weibgu <> RtnVal.Weibgu Then
                        Msg("외/입 구분이 다른 경우 수정할 수 없습니다.", MessageBoxButtons.OK, 1, "")
                        Exit Sub
                    End If
                    SaveMode(1, RtnVal)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' In edit mode the record starts from the tagged one so Auto and Nurse survive. In new-entry
    ''' mode it starts empty and any tagged record is ignored. At least one score must be filled in.
    ''' </summary>
    Private Sub btnSave_Dementia_Click(sender As Object, e As EventArgs) Handles btnSave_Dementia.Click
        If JR.Chart = "" Then Exit Sub

        Dim Dmt_R As New DementiaRecord
        If btnSave_Dementia.Text = "수정" Then
            Dmt_R = CType(btnSave_Dementia.Tag, DementiaRecord)
        End If

        ' Dates are stored as yyyyMMdd text, the form DementiaHistory later reads back through
        ' Val.
        Dmt_R.Symd = Format(dtiSymd_Dementia.Value, "yyyyMMdd")
        Dmt_R.Eymd = Format(dtiEymd_Dementia.Value, "yyyyMMdd")
        Dmt_R.MMSE = Trim(txtMMSE_Dementia.Text)
        Dmt_R.CDR = Trim(txtCDR_Dementia.Text)
        Dmt_R.GDS = Trim(txtGDS_Dementia.Text)

        If Dmt_R.MMSE = "" And Dmt_R.CDR = "" And Dmt_R.GDS = "" Then
            Msg("값을 하나라도 입력해야 합니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim MSql As String

        Select Case btnSave_Dementia.Text
            Case "저장"

                ' A new row takes its visit context from JR and IT. It records the current user's
                ' name as nurse and ID as inserting user, sets drl_dc to '0' (visible), and stamps
                ' the insert time as yyyyMMddHHmmss text.
                MSql = "REPLACE INTO dementiaresultlist("
                MSql &= vbCrLf & " drl_auto, drl_itauto, drl_jrauto, drl_check, drl_saup, drl_weibgu, "
                MSql &= vbCrLf & " drl_chart, drl_ibymd, drl_symd, drl_eymd, drl_suname, drl_sex, "
                MSql &= vbCrLf & " drl_age, drl_bscode, drl_mmse, drl_cdr, drl_gds, drl_nurse, drl_dc, "
                MSql &= vbCrLf & " drl_indate, drl_update, drl_dcdate, drl_inuser, drl_upuser, drl_dcuser, "
                MSql &= vbCrLf & " drl_insign, drl_upsign, drl_dcsign, drl_incert, drl_upcert, drl_dccert, "
                MSql &= vbCrLf & " drl_etc1, drl_etc2, drl_etc3, drl_etc4, drl_etc5 "
                MSql &= vbCrLf & " ) VALUES ( "
                MSql &= vbCrLf & " NULL, " & IT.itAuto & ", " & JR.Auto & ", '', '" & SqlText(JR.Saup) & "', '" & SqlText(JR.Weibgu) & "', "
                MSql &= vbCrLf & " '" & SqlText(JR.Chart) & "', '" & SqlText(IT.Ibymd) & "', '" & Dmt_R.Symd & "', '" & Dmt_R.Eymd & "' , '" & SqlText(JR.Suname) & "', '" & SqlText(JR.Sex) & "', "
                MSql &= vbCrLf & " '" & JR.Age & "', '" & SqlText(IT.Bscode) & "', '" & SqlText(Dmt_R.MMSE) & "', '" & SqlText(Dmt_R.CDR) & "', '" & SqlText(Dmt_R.GDS) & "', '" & SqlText(mUsrR.Name) & "', '0', "
                MSql &= vbCrLf & " DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '" & SqlText(mUsrR.ID) & "', '', '', "
                MSql &= vbCrLf & " NULL, NULL, NULL, '', '', '', "
                MSql &= vbCrLf & " '', '', '', '', '' "
                MSql &= vbCrLf & " ) "

                My_EXECUTE(DbConnection, MSql, WSREC.DBDir)
            Case "수정"
                ' Only the scores, nurse and update stamp change. The dates are not written, which
                ' matches SaveMode disabling the date pickers in edit mode. The nurse stays as on
                ' the tagged record, while drl_upuser records who edited it.
                MSql = "UPDATE dementiaresultlist SET "
                MSql &= vbCrLf & " drl_mmse = '" & SqlText(Dmt_R.MMSE) & "', "
                MSql &= vbCrLf & " drl_cdr = '" & SqlText(Dmt_R.CDR) & "', "
                MSql &= vbCrLf & " drl_gds = '" & SqlText(Dmt_R.GDS) & "', "
                MSql &= vbCrLf & " drl_nurse = '" & SqlText(Dmt_R.Nurse) & "', "
                MSql &= vbCrLf & " drl_upuser = '" & SqlText(mUsrR.ID) & "', "
                MSql &= vbCrLf & " drl_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
                MSql &= vbCrLf & " WHERE drl_auto = " & Dmt_R.Auto & " "

                My_EXECUTE(DbConnection, MSql, WSREC.DBDir)
        End Select

        ' Returns to new-entry mode and reloads so the saved row appears in the grid.
        SaveMode()
        DementiaHistory()
    End Sub

    ''' <summary>
    ''' A soft delete: the row is flagged drl_dc = '1' with the deleting user and a timestamp, so it
    ''' stays in the table but disappears from DementiaHistory. A record with Auto 0 has no key to
    ''' target and is skipped.
    ''' </summary>
    Private Sub dementiaResultDelete()
        With spr_Dementia.Sheets(0)
            If JR.Chart = "" Or .RowCount = 0 Then Exit Sub

            If TypeOf .Cells(.ActiveRowIndex, 0).Tag Is DementiaRecord = False Then Exit Sub

            Dim Dmt_R As DementiaRecord = CType(.Cells(.ActiveRowIndex, 0).Tag, DementiaRecord)

            If Dmt_R.Auto = 0 Then Exit Sub

            ' The prompt shows the patient name and the start date reformatted through Val.
            ' Answering No aborts.
            If Msg(JR.Suname + "님의 " + Format(Val(Dmt_R.Symd), "0000년 00월 00일") + " 치매검사결과를 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Exit Sub

            Dim MSql As String

            MSql = " UPDATE dementiaresultlist SET "
            MSql &= vbCrLf & " drl_dc = '1', "
            MSql &= vbCrLf & " drl_dcuser = '" & SqlText(mUsrR.ID) & "', "
            MSql &= vbCrLf & " drl_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
            MSql &= vbCrLf & " WHERE drl_auto = " & Dmt_R.Auto & " "

            My_EXECUTE(DbConnection, MSql, WSREC.DBDir)

            DementiaHistory()
        End With
    End Sub

    ''' <summary>
    ''' Escapes a string for use inside the single-quoted MySQL literals built above; Nothing
    ''' becomes an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Runs only while the user has focus on the start-date control, so user edits move the end
    ''' date to six months later. Value changes made in code from SaveMode leave the end date alone.
    ''' </summary>
    Private Sub dtiSymd_Dementia_ValueChanged(sender As Object, e As EventArgs) Handles dtiSymd_Dementia.ValueChanged
        If FormLoadChk = True Then
            If dtiSymd_Dementia.Focused = True Then
                dtiEymd_Dementia.Value = dtiSymd_Dementia.Value.AddMonths(6)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Delete key removes the grid's active row after confirmation.
    ''' </summary>
    Private Sub spr_Dementia_KeyDown(sender As Object, e As KeyEventArgs) Handles spr_Dementia.KeyDown
        If e.KeyCode = Keys.Delete Then
            dementiaResultDelete()
        End If
    End Sub

    ''' <summary>
    ''' A right click first moves the active cell to the clicked cell. That way the context menu's
    ''' delete acts on the clicked row rather than the previously active one.
    ''' </summary>
    Private Sub spr_Dementia_CellClick(sender As Object, e As CellClickEventArgs) Handles spr_Dementia.CellClick
        If e.ColumnHeader = True Then Exit Sub

        If e.Button = MouseButtons.Right Then
            With spr_Dementia.ActiveSheet
                If .RowCount = 0 Then Exit Sub
                .SetActiveCell(e.Row, e.Column)
                ctms.Show(MousePosition)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Deletes the active row, which the right-click handler has just set.
    ''' </summary>
    Private Sub 취소ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 취소ToolStripMenuItem.Click

        dementiaResultDelete()

    End Sub


    ''' <summary>
    ''' The host object is late-bound. IT, JR and mUsrR look up its members by name at run time on
    ''' every access, so they always reflect the host's current values.
    ''' </summary>
    Public Public_Main As Object

    Private ReadOnly Property IT() As cspCalculateStructure.clsCalculateStructure.ittRecord
        Get
            Return CType(Public_Main.IT, cspCalculateStructure.clsCalculateStructure.ittRecord)
        End Get
    End Property

    Private ReadOnly Property JR() As cspCalculateStructure.clsCalculateStructure.jrRecord
        Get
            Return CType(Public_Main.JR, cspCalculateStructure.clsCalculateStructure.jrRecord)
        End Get
    End Property

    Private ReadOnly Property mUsrR() As cspVarSetup.clsVarSetup.userRecord
        Get
            Return CType(Public_Main.mUsrR, cspVarSetup.clsVarSetup.userRecord)
        End Get
    End Property
End Class
