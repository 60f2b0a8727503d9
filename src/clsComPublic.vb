' Provides the entry points that other screens call to open clinical windows and dialogs, plus two
' database writes: one copies a progress-note row into a log table and one stores a chosen color
' per code. Most methods create a form, or reuse the one already open, copy their arguments onto
' its fields and show it either modally or modelessly. YongbupLoad instead returns the user's
' choice as a Chr(1)-separated string, or a value from a lookup in cspSeek.dll. Spread0 is only
' handed on to the nursing record form, so the caller must set it before calling NurseRecordLoad.
' Database access goes through DbConnection with WSREC.DBDir.
Option Explicit On

Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspVarSetup.clsVarSetup
Imports cspCalculateStructure.clsCalculateStructure

Public Class clsComPublic

    ''' <summary>
    ''' Sheet passed by reference to each frmNurseRecordLoad created in NurseRecordLoad. Nothing in
    ''' this class assigns it, so it holds whatever the owner set.
    ''' </summary>
    Public Spread0 As FarPoint.Win.Spread.SheetView
    Public Spread1 As FarPoint.Win.Spread.SheetView

#Region "초진차트(FirstChart)"
    Public Sub FirstChartLoad(mainForm As Form, tUsrR As userRecord, JrR As jrRecord, PGName As String,
                              EMRSignAuto As String)

        ' Stays True only when no chart window was open. It decides below between Show with
        ' positioning for a new window and restore plus Activate for a reused one.
        Dim NewLoad As Boolean = True
        Dim newForm As Form

        ' Looking the form up by name in Application.OpenForms gives one shared chart window.
        ' Nothing is returned when it is closed.
        newForm = Application.OpenForms("frmFirstChart")

        If newForm Is Nothing Then
            ' A new window is never created for an empty chart. A window that is already open
            ' still goes on with the new record.
            If JrR.Chart = "" Then Exit Sub
            newForm = New frmFirstChart
        Else
            NewLoad = False
            Dim frmFirstChart As frmFirstChart = CType(newForm, frmFirstChart)
            With frmFirstChart
                If .ValueChanged Then
                    ' Asks whether to save the edits of the patient currently shown. This happens
                    ' before ChartRecord is replaced in the With block below, because after that
                    ' the window holds the new record.
                    If Msg(.ChartRecord.Suname & "(" & .ChartRecord.Chart & ")님의 작성중인 초진차트가 존재합니다." & vbCrLf & "저장하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
                        .FirstChartSave()
                    End If
                End If
                ' Undoes the read-only state left by FirstChartLoadByEntry, so a reused window
                ' becomes editable again.
                If .ByEntryOpen Then
                    .btnSave.Enabled = True
                    .btnDelete.Enabled = True
                    .ByEntryOpen = False
                End If
            End With
        End If

        If JrR.Chart <> "" Then
            newForm.BringToFront()
        End If

        With CType(newForm, frmFirstChart)
            .EMRSignAuto = EMRSignAuto
            .mUsrR = tUsrR
            .ChartRecord = JrR
            .PGName = PGName

            ' Val strips the stored day to a number and the format mask inserts hyphens, so an
            ' eight-digit year-month-day value becomes a hyphenated date string. A blank value
            ' gives 0, and a value like 12345678 gives 1234-56-78. IsDate rejects both, so today's
            ' date is used.
            Dim sDate As String = Format(Val(.ChartRecord.Ymd), "0000-00-00")

            If IsDate(sDate) Then
                .dtpFirstYmd.Value = CDate(sDate)
            Else
                .dtpFirstYmd.Value = Date.Now()
            End If

            ' Runs after the user, record and date fields are assigned. It runs even for a reused
            ' window whose new chart is blank; only the showing below is skipped then.
            .DataLoad(True, 0)

            If Trim(.ChartRecord.Chart) <> "" Then
                If NewLoad Then

                    Dim settings As New My.MySettings
                    ' The window is positioned here only when the FirstChart_화면저장 setting is
                    ' Nothing. When the setting has a value, no location is set in this method.
                    If settings.FirstChart_화면저장 Is Nothing Then
                        Dim iTop As Integer = mainForm.Location.Y
                        ' A main form dragged partly above the screen has a negative Y. Clamping
                        ' to 0 keeps the chart's top edge on screen.
                        If iTop < 0 Then
                            iTop = 0
                        End If
                        .Location = New Point(CType(.Location.X + mainForm.Width, Integer), iTop)
                        ' Docks the chart to the right of the main form. Example: with a screen
                        ' 1920 wide and the main form at X 100 and width 800, the right edge is
                        ' 900, so the chart goes to X 900. At X 1200 the edge is 2000, which is
                        ' not less than 1920, so the chart is right-aligned to the screen at 1920
                        ' minus its own width.
                        If Screen.PrimaryScreen.Bounds.Width > mainForm.Location.X + mainForm.Width Then
                            .Location = New Point(CType(mainForm.Location.X + mainForm.Width, Integer), iTop)
                        Else
                            .Location = New Point(CType(Screen.PrimaryScreen.Bounds.Width - .Size.Width, Integer), iTop)
                        End If
                    End If

                    .Show()
                Else
                    ' A reused window may have been minimized. Activate alone would not restore
                    ' it, so the state is reset first.
                    If .WindowState = FormWindowState.Minimized Then
                        .WindowState = FormWindowState.Normal
                    End If
                    .Activate()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' This works like FirstChartLoad but opens read-only, with save and delete disabled. It
    ''' prompts about unsaved edits in a reused window that is not read-only, and the flags are
    ''' also set on a reused window.
    ''' </summary>
    Public Sub FirstChartLoadByEntry(mainForm As Form, tUsrR As userRecord, JrR As jrRecord, PGName As String,
                                     EMRSignAuto As String)

        ' Follows the same flow as FirstChartLoad. The only differences are the prompt condition
        ' and the button and flag settings before the record is loaded.
        Dim NewLoad As Boolean = True
        Dim newForm As Form
        Dim frmFirstChart As frmFirstChart
        newForm = Application.OpenForms("frmFirstChart")

        If newForm Is Nothing Then
            If JrR.Chart = "" Then Exit Sub
            frmFirstChart = New frmFirstChart
        Else
            frmFirstChart = CType(newForm, frmFirstChart)
            NewLoad = False
            If frmFirstChart.ValueChanged AndAlso Not frmFirstChart.ByEntryOpen Then
                If Msg(frmFirstChart.ChartRecord.Suname & "(" & frmFirstChart.ChartRecord.Chart & ")님의 작성중인 초진차트가 존재합니다." & vbCrLf & "저장하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
                    frmFirstChart.FirstChartSave()
                End If
            End If
        End If

        ' These run for both new and reused windows before DataLoad. In this class, only
        ' FirstChartLoad turns them back on, the next time it reuses the window.
        frmFirstChart.btnSave.Enabled = False
        frmFirstChart.btnDelete.Enabled = False
        frmFirstChart.ByEntryOpen = True

        If JrR.Chart <> "" Then
            frmFirstChart.BringToFront()
        End If

        With frmFirstChart
            .EMRSignAuto = EMRSignAuto
            .mUsrR = tUsrR
            .ChartRecord = JrR
            .PGName = PGName

            Dim sDate As String = Format(Val(.ChartRecord.Ymd), "0000-00-00")

            If IsDate(sDate) Then
                .dtpFirstYmd.Value = CDate(sDate)
            Else
                .dtpFirstYmd.Value = Date.Now()
            End If

            .DataLoad(True, 0)

            If Trim(.ChartRecord.Chart) <> "" Then
                If NewLoad Then

                    Dim settings As New My.MySettings
                    If settings.FirstChart_화면저장 Is Nothing Then
                        Dim iTop As Integer = mainForm.Location.Y
                        If iTop < 0 Then
                            iTop = 0
                        End If
                        .Location = New Point(CType(.Location.X + mainForm.Width, Integer), iTop)
                        ' Uses the same right-of-main-form placement rule as in FirstChartLoad,
                        ' including clamping to the primary screen width.
                        If Screen.PrimaryScreen.Bounds.Width > mainForm.Location.X + mainForm.Width Then
                            .Location = New Point(CType(mainForm.Location.X + mainForm.Width, Integer), iTop)
                        Else
                            .Location = New Point(CType(Screen.PrimaryScreen.Bounds.Width - .Size.Width, Integer), iTop)
                        End If
                    End If

                    .Show()
                Else
                    If .WindowState = FormWindowState.Minimized Then
                        .WindowState = FormWindowState.Normal
                    End If
                    .Activate()
                End If
            End If
        End With
    End Sub


#End Region

#Region "임상심리검사(DementiaLoad)"
    Public Sub DementiaLoad(mUsrR As userRecord, JR As jrRecord, IT As ittRecord)
        ' A blank chart opens nothing.
        If Trim(JR.Chart) = "" Then Exit Sub

        Dim dlg As New frmDementialLoad
        dlg.mUsrR = mUsrR
        dlg.JR = JR
        dlg.IT = IT

        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly after the modal call returns.
        dlg.ShowDialog()
        dlg.Dispose()
    End Sub
#End Region

#Region "수액기록지(Tub)"
    Public Sub NurseRecordLoad(mUsrR As userRecord, Saup As String, Weibgu As String, Chart As String, Suname As String,
                                   Yuhyung As String, Ymd As String, Jinchal As String, Fymd As String)

        ' Any open nursing record window is closed first, so at most one exists. A fresh one is
        ' always built rather than reused.
        Dim fc As Form = Application.OpenForms.Item("frmNurseRecordLoad")
        If Not (fc Is Nothing) Then
            fc.Close()
        End If

        ' Set to 1 when the workstation's GanhoGubun starts with "1" or when Weibgu is "2".
        ' Example: Weibgu "2" gives 1 whatever GanhoGubun holds. The value goes to the form
        ' constructor.
        Dim blnTub As Integer = 0
        If Left(WSREC.GanhoGubun, 1) = "1" Or Weibgu = "2" Then
            blnTub = 1
        End If

        ' The same patient values reach the form twice: packed into PatientDataForGan for the
        ' constructor and assigned to the form's fields. In both, Fymd lands in Ibymd.
        Dim v As New PatientDataForGan()
        v.Saup = Saup
        v.Weibgu = Weibgu
        v.Chart = Chart
        v.Suname = Suname
        v.Yuhyung = Yuhyung
        v.Ymd = Ymd
        v.Jinchal = Jinchal
        v.Ibymd = Fymd


        Dim frm As New frmNurseRecordLoad(blnTub, v)
        frm.Spread0 = Spread0
        frm.mUsrR = mUsrR
        frm.Saup = Saup
        frm.Weibgu = Weibgu
        frm.Chart = Chart
        frm.Suname = Suname
        frm.Yuhyung = Yuhyung
        frm.Ymd = Ymd
        frm.Jinchal = Jinchal
        frm.Ibymd = Fymd
        frm.Show()
    End Sub
#End Region

#Region "경과기록지 로그"
    ''' <summary>
    ''' In-memory copy of one progressnote row. Each field matches a prog_ column, and the log
    ''' insert below copies it field by field.
    ''' </summary>
    Friend Structure ProgressNoteRecord
        Public Auto As Integer
        Public Gubun As String
        Public Saup As String
        Public Weibgu As String
        Public Chart As String
        Public Yuhyung As String
        Public Jinchal As String
        Public Ymd As String
        Public Dup As Integer
        Public Time As String
        Public Progress As String
        Public Rtf As String
        Public UserName As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Etc4 As String
        Public Etc5 As String
        Public Dc As String
        Public Indate As String
        Public Update As String
        Public Dcdate As String
        Public Inuser As String
        Public Upuser As String
        Public DCuser As String
        Public inSign As String
        Public upSign As String
        Public dcSign As String
        Public inCert As String
        Public upCert As String
        Public DcCert As String
        Public Etc6 As String
        Public Etc7 As String
        Public Etc8 As String
        Public Etc9 As String
        Public Etc10 As String
    End Structure
    ''' <summary>
    ''' String columns have "" appended before CStr, so a DBNull becomes an empty string and is then
    ''' trimmed. prog_auto and prog_dup go straight through CInt, so a null there throws instead.
    ''' </summary>
    Friend Function progressnoteReadFromDR(ByVal dR As DataRow) As ProgressNoteRecord
        Dim ProgressNoteR As ProgressNoteRecord

        ProgressNoteR.Auto = CInt(dR("prog_auto"))
        ProgressNoteR.Gubun = Trim(CStr(dR("prog_gubun") & ""))
        ProgressNoteR.Saup = Trim(CStr(dR("prog_saup") & ""))
        ProgressNoteR.Weibgu = Trim(CStr(dR("prog_weibgu") & ""))
        ProgressNoteR.Chart = Trim(CStr(dR("prog_chart") & ""))
        ProgressNoteR.Yuhyung = Trim(CStr(dR("prog_yuhyung") & ""))
        ProgressNoteR.Jinchal = Trim(CStr(dR("prog_jinchal") & ""))
        ProgressNoteR.Ymd = Trim(CStr(dR("prog_ymd") & ""))
        ProgressNoteR.Dup = CInt(dR("prog_dup"))
        ProgressNoteR.Time = Trim(CStr(dR("prog_time") & ""))
        ProgressNoteR.Progress = Trim(CStr(dR("prog_progress") & ""))
        ProgressNoteR.Rtf = Trim(CStr(dR("prog_rtf") & ""))
        ProgressNoteR.UserName = Trim(CStr(dR("prog_username") & ""))
        ProgressNoteR.Etc1 = Trim(CStr(dR("prog_etc1") & ""))
        ProgressNoteR.Etc2 = Trim(CStr(dR("prog_etc2") & ""))
        ProgressNoteR.Etc3 = Trim(CStr(dR("prog_etc3") & ""))
        ProgressNoteR.Etc4 = Trim(CStr(dR("prog_etc4") & ""))
        ProgressNoteR.Etc5 = Trim(CStr(dR("prog_etc5") & ""))

        ProgressNoteR.Dc = Trim(CStr(dR("prog_dc") & ""))
        ProgressNoteR.Indate = Trim(CStr(dR("prog_indate") & ""))
        ProgressNoteR.Update = Trim(CStr(dR("prog_update") & ""))
        ProgressNoteR.Dcdate = Trim(CStr(dR("prog_dcdate") & ""))
        ProgressNoteR.Inuser = Trim(CStr(dR("prog_inuser") & ""))
        ProgressNoteR.Upuser = Trim(CStr(dR("prog_upuser") & ""))
        ProgressNoteR.DCuser = Trim(CStr(dR("prog_dcuser") & ""))

        ' Sign columns are read as byte arrays and decoded with code page 949. They are not
        ' trimmed, unlike the other text fields. A null column leaves the field Nothing.
        If dR.IsNull("prog_insign") = False Then
            ProgressNoteR.inSign = System.Text.Encoding.GetEncoding(949).GetString(CType(dR("prog_insign"), Byte()))
        End If

        If dR.IsNull("prog_upsign") = False Then
            ProgressNoteR.upSign = System.Text.Encoding.GetEncoding(949).GetString(CType(dR("prog_upsign"), Byte()))
        End If

        If dR.IsNull("prog_dcsign") = False Then
            ProgressNoteR.dcSign = System.Text.Encoding.GetEncoding(949).GetString(CType(dR("prog_dcsign"), Byte()))
        End If

        ProgressNoteR.inCert = Trim(CStr(dR("prog_incert") & ""))
        ProgressNoteR.upCert = Trim(CStr(dR("prog_upcert") & ""))
        ProgressNoteR.DcCert = Trim(CStr(dR("prog_dccert") & ""))

        ProgressNoteR.Etc6 = Trim(CStr(dR("prog_etc6") & ""))
        ProgressNoteR.Etc7 = Trim(CStr(dR("prog_etc7") & ""))
        ProgressNoteR.Etc8 = Trim(CStr(dR("prog_etc8") & ""))
        ProgressNoteR.Etc9 = Trim(CStr(dR("prog_etc9") & ""))
        ProgressNoteR.Etc10 = Trim(CStr(dR("prog_etc10") & ""))

        Return ProgressNoteR
    End Function

    Public Sub SaveLog_ProgressNote(LogGubun As String, ProgAuto As Integer, userID As String, EMRSignAuto As String)
        Dim SQL As String
        Dim dT As DataTable
        Dim dR As DataRow

        ' A structure starts with Auto = 0. If no row matches, it stays 0 and the check after the
        ' query ends the method without logging.
        Dim ProgressNoteR As ProgressNoteRecord

        SQL = " SELECT * FROM progressnote "
        SQL = SQL + " WHERE prog_auto = " + CStr(ProgAuto)
        dT = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        ' prog_auto is used as a unique key, so only the first returned row is read.
        If dT.Rows.Count > 0 Then
            dR = dT.Rows(0)
            ProgressNoteR = progressnoteReadFromDR(dR)
        End If
        dT.Dispose() : dT = Nothing
        If ProgressNoteR.Auto = 0 Then Exit Sub

        ' When the log table does not exist in WSREC.DBDir, the method returns silently rather
        ' than failing the caller.
        If TableManagement.Instance.Exists(WSREC.DBDir, "progressnotelog") = False Then
            Exit Sub
        End If

        ' Uses the INSERT ... SET form. Every text value passes through SqlStr inside quotes. Only
        ' Auto and Dup are written unquoted as numbers.
        SQL = " INSERT progressnotelog SET "
        SQL = SQL + " prog_loggubun = '" + SqlStr(LogGubun, 0) + "', "
        SQL = SQL + " prog_loguser = '" + SqlStr(userID, 0) + "', "
        ' Besides the copied row, the log records the kind of log, the user ID, this machine's
        ' name from My.Computer.Name and the sign passed in.
        SQL = SQL + " prog_logcomputer = '" + SqlStr(My.Computer.Name, 0) + "', "
        SQL = SQL + " prog_logsign = '" + SqlStr(EMRSignAuto, 0) + "', "
        SQL = SQL + " prog_auto = " + CStr(ProgressNoteR.Auto) + ", "
        SQL = SQL + " prog_gubun = '" + SqlStr(ProgressNoteR.Gubun, 0) + "', "
        SQL = SQL + " prog_saup = '" + SqlStr(ProgressNoteR.Saup, 0) + "', "
        SQL = SQL + " prog_weibgu = '" + SqlStr(ProgressNoteR.Weibgu, 0) + "', "
        SQL = SQL + " prog_chart = '" + SqlStr(ProgressNoteR.Chart, 0) + "', "
        SQL = SQL + " prog_yuhyung = '" + SqlStr(ProgressNoteR.Yuhyung, 0) + "', "
        SQL = SQL + " prog_jinchal = '" + SqlStr(ProgressNoteR.Jinchal, 0) + "', "
        SQL = SQL + " prog_ymd = '" + SqlStr(ProgressNoteR.Ymd, 0) + "', "
        SQL = SQL + " prog_dup = " + CStr(ProgressNoteR.Dup) + ", "
        SQL = SQL + " prog_time = '" + SqlStr(ProgressNoteR.Time, 0) + "', "
        SQL = SQL + " prog_progress = '" + CStr(SqlStr(ProgressNoteR.Progress, 0)) + "', "
        SQL = SQL + " prog_rtf = '" + CStr(SqlStr(ProgressNoteR.Rtf, 0)) + "', "
        SQL = SQL + " prog_username = '" + SqlStr(ProgressNoteR.UserName, 0) + "', "
        SQL = SQL + " prog_etc1 = '" + SqlStr(ProgressNoteR.Etc1, 0) + "', "
        SQL = SQL + " prog_etc2 = '" + SqlStr(ProgressNoteR.Etc2, 0) + "', "
        SQL = SQL + " prog_etc3 = '" + SqlStr(ProgressNoteR.Etc3, 0) + "', "
        SQL = SQL + " prog_etc4 = '" + SqlStr(ProgressNoteR.Etc4, 0) + "', "
        SQL = SQL + " prog_etc5 = '" + SqlStr(ProgressNoteR.Etc5, 0) + "', "
        SQL = SQL + " prog_dc = '" + SqlStr(ProgressNoteR.Dc, 0) + "', "
        SQL = SQL + " prog_indate = '" + SqlStr(ProgressNoteR.Indate, 0) + "', "
        SQL = SQL + " prog_update = '" + SqlStr(ProgressNoteR.Update, 0) + "', "
        SQL = SQL + " prog_dcdate = '" + SqlStr(ProgressNoteR.Dcdate, 0) + "', "
        SQL = SQL + " prog_inuser = '" + SqlStr(ProgressNoteR.Inuser, 0) + "', "
        SQL = SQL + " prog_upuser = '" + SqlStr(ProgressNoteR.Upuser, 0) + "', "
        SQL = SQL + " prog_dcuser = '" + SqlStr(ProgressNoteR.DCuser, 0) + "', "
        SQL = SQL + " prog_insign = '" + SqlStr(ProgressNoteR.inSign, 0) + "', "
        SQL = SQL + " prog_upsign = '" + SqlStr(ProgressNoteR.upSign, 0) + "', "
        SQL = SQL + " prog_dcsign = '" + SqlStr(ProgressNoteR.dcSign, 0) + "', "
        SQL = SQL + " prog_incert = '" + SqlStr(ProgressNoteR.inCert, 0) + "', "
        SQL = SQL + " prog_upcert = '" + SqlStr(ProgressNoteR.upCert, 0) + "', "
        SQL = SQL + " prog_dccert = '" + SqlStr(ProgressNoteR.DcCert, 0) + "', "
        SQL = SQL + " prog_etc6 = '" + SqlStr(ProgressNoteR.Etc6, 0) + "', "
        SQL = SQL + " prog_etc7 = '" + SqlStr(ProgressNoteR.Etc7, 0) + "', "
        SQL = SQL + " prog_etc8 = '" + SqlStr(ProgressNoteR.Etc8, 0) + "', "
        SQL = SQL + " prog_etc9 = '" + SqlStr(ProgressNoteR.Etc9, 0) + "', "
        SQL = SQL + " prog_etc10 = '" + SqlStr(ProgressNoteR.Etc10, 0) + "' "
        My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
    End Sub
#End Region

#Region "Quick Time"
    Public Sub Get_QuickTime(Gubun As String, Action As Action(Of String), Optional Location As Point = Nothing)
        'Gubun : S 시작, F 종료
        If Location = Nothing Then
            Location = Cursor.Position
        End If

        ' Shown modelessly, so the method returns at once. The Action is only handed to
        ' frmQuickTime, and when it runs depends on that form.
        Dim frm As New frmQuickTime(Gubun, Action)

        frm.Location = Location
        frm.Show()
    End Sub
#End Region

#Region "용법/참고사항번호 입력"
    Public Function YongbupLoad(ysCode As String, Myung As String, Gu As String, Haesu As Integer, Yongbup As String, Chamgo As String,
                                hCode As String, mCode As String, weCode As String, bCode As String, Optional Hanbang As Boolean = False, Optional ActingTime As String = Nothing) As String

        ' This default is kept when hCode matches no case below, or when it is "03" or "04" with a
        ' blank weCode.
        Dim BrGubun As String = "04"

        ' For Gu "M" (trimmed, any case), the hCode argument is ignored and rebuilt from bCode. In
        ' the Hanbang branch only "01" maps, to "03"; every other bCode clears it.
        If UCase(Trim(Gu)) = "M" Then   '주사약
            If Hanbang Then
                Select Case bCode
                    Case "01"               '내복
                        hCode = "03"
                    Case Else
                        hCode = ""
                End Select
            Else
                Select Case bCode
                    Case "01"               '내복
                        hCode = "03"
                    Case "02"               '외용
                        hCode = "04"
                    Case "03"               '주사
                        hCode = "09"
                    Case "04"               '관장외
                        hCode = "06"
                    Case "05"               '종합
                        hCode = "10"
                    Case Else
                        hCode = ""
                End Select
            End If
        End If

        Select Case hCode
            Case "01"
                BrGubun = "11"      '내복환자 외용약
            Case "02"
                BrGubun = "12"      '외용환자 내복약
            Case "03"
                If Trim(weCode) <> "" Then BrGubun = "13"      '외용환자 외용약
            Case "04"
                If Trim(weCode) <> "" Then BrGubun = "14"      '외용환자 외용약
            Case "06", "08", "09", "10", "11", "12"
                ' Builds "1" plus the second digit, so "06", "08" and "09" give "16", "18" and
                ' "19". For "10", "11" and "12", the inner Select compares the string with numbers
                ' and overrides the result with "1A", "1B" and "1C".
                BrGubun = "1" + Mid(hCode, 2, 1)
                Select Case hCode
                    Case 10
                        BrGubun = "1A"      '관주코드 : 종합주사약의 투약분류로 관주처방이 가능 - 현재는 수술관주만 가능
                    Case 11
                        BrGubun = "1B"      '옥도정기
                    Case 12
                        BrGubun = "1C"      '약침약
                End Select
        End Select

        ' The dialog path is taken when weCode is set with hCode "03" or "04", when hCode is "02",
        ' or when Gu is "M" with bCode "03", "04" or "05". Every other case uses the lookup in the
        ' Else branch.
        If (weCode <> "" And (hCode = "04" Or hCode = "03")) Or hCode = "02" Or ((bCode = "03" Or bCode = "04" Or bCode = "05") And UCase(Gu) = "M") Then
            Dim dlg As New frmYongbupChamgo()
            dlg.Haesu = Haesu
            dlg.Hanbang = Hanbang
            dlg.txtYsCode.Text = Trim(ysCode)
            dlg.txtMyung.Text = Trim(Myung)
            dlg.txtMCode.Text = Trim(mCode)
            dlg.txtBrGubun.Text = Trim(BrGubun)
            dlg.cmbYongbup.Text = Trim(Yongbup)

            ' When ActingTime is omitted it is Nothing, and Split then yields one empty element.
            dlg.ActingArr = Split(ActingTime, ",")


            If Trim(Chamgo) <> "" Then
                Dim chamgoText As String = Nothing
                Dim carGubun As Integer = 0
                Dim carText As String = Nothing

                If InStr(1, Chamgo, "-") = 0 Then
                    chamgoText = Chamgo
                Else
                    Dim arr As String() = Split(Chamgo, "-")
                    Dim lwArr As String = arr(0)?.ToLower()
                    ' Only the text before the first hyphen is checked, in lowercase. cc/hr wins
                    ' over gtt, and carText is that prefix with the unit removed. Example:
                    ' "60cc/hr-slow" gives carGubun 1, carText "60" and note "slow". "-slow" has
                    ' an empty prefix, so the note becomes "slow".
                    carGubun = If(lwArr.IndexOf("cc/hr") > -1, 1, 0)
                    If carGubun = 0 Then
                        carGubun = If(lwArr.IndexOf("gtt") > -1, 2, 0)
                    End If
                    carText = lwArr?.Replace("cc/hr", "")?.Replace("gtt", "")
                    ' Everything after the first hyphen is kept. A prefix without cc/hr or gtt
                    ' stays part of the note, so "abc-def" is kept whole.
                    chamgoText = If(carGubun = 0 AndAlso arr(0) <> "", Chamgo, Mid(Chamgo, InStr(1, Chamgo, "-") + 1))
                End If
                ' With carGubun 0, neither the cc nor the gtt box is filled. Only the note text is
                ' set.
                Select Case carGubun
                    Case 1
                        dlg.txtCc.Text = Trim(carText)
                    Case 2
                        dlg.txtGtt.Text = Trim(carText)
                End Select
                dlg.txtChamgo.Text = Trim(chamgoText)

            End If

            dlg.ShowDialog()

            ' Returns Nothing when both are empty. Otherwise it returns usage, extend code and the
            ' comma-joined acting times, separated by Chr(1). Callers must split on Chr(1) to read
            ' them.
            If dlg.Yongbup = "" And dlg.ExtendCode = "" Then
                YongbupLoad = Nothing
            Else
                YongbupLoad = dlg.Yongbup & Chr(1) & dlg.ExtendCode & Chr(1) & Join(dlg.ActingArr, ",") ' ActingTime 추가 
            End If
            dlg.Dispose()
        Else
            ' The search class is loaded by reflection and called late-bound. "H" is passed for
            ' Hanbang and "Y" otherwise, along with the BrGubun computed above.
            Dim oSeek As Object = DllReflection("cspSeek.dll", "clsSeek")
            Dim Data As String = ""
            Dim Data1() As String
            oSeek.BrSearch(WSREC, DbConnection, IIf(Hanbang, "H", "Y"), Data, BrGubun)

            ' Data is read as a comma list, and its second element is returned. Example: "A,B"
            ' returns "B". "A" alone, or a blank first element, returns Nothing.
            Data1 = Split(Data, ",")
            If Trim(Data1(0)) = "" Then
                YongbupLoad = Nothing
            Else
                If Data1.Length > 1 Then
                    YongbupLoad = Data1(1)
                Else
                    YongbupLoad = Nothing
                End If
            End If

        End If

    End Function

#End Region

#Region "색칠"
    Public Sub ColorSave(Jinchal As String, ysCode As String, Hanbang As Boolean, Optional ByRef Color As Color = Nothing)
        Dim ColorDlg As New ColorDialog
        Dim txtColor As String

        ' The dialog result is not checked. ColorDialog starts at black, so cancelling ends at the
        ' black test below, and so does picking black.
        ColorDlg.ShowDialog()
        If ColorDlg.Color = Color.Black Then
            Exit Sub
        End If

        ' ToOle packs the color as blue-green-red, and Hex drops leading zeros. Example: pure red
        ' gives 255 and is stored as "FF"; FromOle(255) turns it back into red for the ByRef
        ' Color.
        txtColor = Hex(ColorTranslator.ToOle(ColorDlg.Color))
        Try
            Color = ColorTranslator.FromOle(CInt("&H" & txtColor))
        Catch ex As Exception
            Color = Nothing
            Return
        End Try

        Dim SQL As String
        ' The table is hyscolor when Hanbang is True and yscolor otherwise. Whether an older color
        ' for the same jinchal and code is replaced depends on the table's unique key.
        SQL = " REPLACE INTO " + If(Hanbang, "h", "") + "yscolor"
        SQL = SQL + " ( yc_jinchal, yc_code, yc_color ) "
        SQL = SQL + " VALUES ( "
        SQL = SQL + " '" + SqlStr(Jinchal, 0) + "', '" + SqlStr(ysCode, 0) + "',  '" + txtColor + "' ) "
        My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
    End Sub
#End Region

#Region "판독지"
    Public Sub PandokShow(mUsrR As userRecord, Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Ymd As String, bsCode As String, Jinchal As String, Optional ysCode As String = "", Optional ysMyung As String = "")
        With New frmReading
            Dim blnReadingLoad As Boolean
            .mUsrR = mUsrR
            .xrayR.Saup = Saup
            .xrayR.Weibgu = Weibgu
            .xrayR.Chart = Chart
            .xrayR.Yuhyung = Yuhyung
            .xrayR.Ymd = Ymd
            .xrayR.Bscode = bsCode
            .xrayR.Juso = ""
            ' Both Cymd and Rymd start as the order day. Fields not known here are set to empty
            ' strings.
            .xrayR.Cymd = Ymd
            .xrayR.Rymd = Ymd
            .xrayR.RTime = ""
            .xrayR.YeonNO = ""
            .xrayR.Readings = ""
            .xrayR.KwamokMyung = ""
            .xrayR.hosName = ""
            .xrayR.hosTel = ""

            .xrayR.Jinchal = Jinchal
            .xrayR.ysCode = ysCode
            .xrayR.Myung = ysMyung

            ' Receives the jinchal, the day and three xrayR fields: DoctorName, Meonheo and
            ' Kwamok.
            jinchalMyungSeek2(.xrayR.Jinchal, Ymd, .xrayR.DoctorName, "", .xrayR.Meonheo, .xrayR.Kwamok)
            ' A user whose Bu is "06" becomes the reading jinchal. For anyone else, the ordering
            ' jinchal is used.
            If mUsrR.Bu = "06" Then
                .xrayR.PandokJinchal = mUsrR.Jinchal
            Else
                .xrayR.PandokJinchal = .xrayR.Jinchal
            End If

            ' The form is shown only when readingLoad returns True. PandokInput is called with the
            ' given name before showing.
            blnReadingLoad = .readingLoad()

            If blnReadingLoad Then
                .PandokInput(ysMyung, "")
                .Show()
            End If
        End With
    End Sub
#End Region

#Region "batchChamgo 분리"

    Public Sub ShowBatchChamgo(mUsrR As userRecord)
        Dim frm As frmBatchChamgo = New frmBatchChamgo()
        ' The presenter gets the form and user before Show and is not referenced again here.
        Dim presenter = New BatchChamgoPresenter(frm, mUsrR)
        frm.Show()
    End Sub

#End Region

#Region "신환자 참고사항입력"

    Public Sub ShowChamgoInput(action As Action(Of (String, String)))
        Dim frm As frmChamgoInput = New frmChamgoInput()
        ' Modal, so this returns only after the dialog closes. The action reaches the form only
        ' through the presenter.
        Dim presenter As New ChamgoInputPresenter(frm, action)
        frm.ShowDialog()
    End Sub

#End Region

#Region "고혈압/당뇨병 참고사항입력"
    Public Sub Show고혈압당뇨병참고사항입력(frmChamgo As frmConsultation, Chart As String, Ymd As String, 고혈압 As Boolean, 당뇨병 As Boolean, MT056Exist As Boolean, MT057Exist As Boolean)
        Dim frm As frm고혈압당뇨병참고사항 = New frm고혈압당뇨병참고사항()
        frm.frmChamgo = frmChamgo
        frm.Chart = Chart
        frm.Ymd = Ymd
        frm.고혈압 = 고혈압
        frm.당뇨병 = 당뇨병
        frm.MT056Exist = MT056Exist
        frm.MT057Exist = MT057Exist
        ' All fields are assigned before firstSetting runs. The dialog opens only when it returns
        ' True.
        If frm.firstSetting Then
            frm.ShowDialog()
        End If
    End Sub

#End Region

#Region "탕약 진행 현황"
    Public Sub herbsCarContent(Chart As String, Ymd As String, mUsrR As userRecord)
        ' Both routines only forward to frmCheopData. The chart, day and user are passed
        ' unchanged.
        frmCheopData.herbsCarContentShow(Chart, Ymd, mUsrR)
    End Sub
    Public Sub herbsCarContentList(mUsrR As userRecord)
        frmCheopData.herbsCarContentListShow(mUsrR)
    End Sub

#End Region

End Class
