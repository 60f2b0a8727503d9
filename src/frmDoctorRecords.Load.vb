' Loads and refreshes the doctor-record control's lists and auto-filled progress text. On load,
' the screen layout depends on the running program's name. ListLoad picks, by the selected tab, a
' progress-note read or a three-level grouped node tree drawn into the matching sheet. PsyRead
' fills txtProgress from a settings template, with codes taken from the on-screen prescription
' sheet for the current visit date, or from a monthly table for any other date. progAutoSeek and
' mSave work on saved progress notes. All SQL is built as text, with values passed through
' EscapeSql.
Imports DevComponents.DotNetBar
Imports cspCalculateStructure.clsCalculateStructure
Imports FarPoint.Win.Spread
Imports cspModComSpread.modComSpread
Imports cspModCommon

Partial Public Class frmDoctorRecords
    Inherits System.Windows.Forms.UserControl
    Implements IDoctorRecord, IProgressNoteObserver

    ''' <summary>
    ''' Builds one paragraph per matching psychotherapy code. The notUseAutoProgress setting decides
    ''' whether it runs at all: 0 runs, 3 never runs, and 1 or 2 skip only when the record's Weibgu
    ''' equals the setting.
    ''' </summary>
    Private Sub PsyRead(Jr As jrRecord, Ymd As String)
        Select Case BaseListR.정신과.notUseAutoProgress
            Case 0                                                                                                          '-- 사용함
            Case 1, 2
                If Jr.Weibgu = BaseListR.정신과.notUseAutoProgress Then Exit Sub
            Case 3                                                                                                          '-- 사용안함
                Exit Sub
        End Select
        ' Any exception is swallowed with no message, and txtProgress keeps whatever it held
        ' before.
        Try
            ' Runs only for ProgGubun "A" or "B", outside HanBang mode, and only while no saved
            ' note is selected. lblSelected.Tag holds a prog_auto number once a note is selected,
            ' as in progAutoSeek. Exit Try skips straight past the text assignment.
            If ProgGubun = "A" OrElse
                ProgGubun = "B" Then
                If CBool(Public_Main.HanBang) Then
                    Exit Try
                Else
                    If CInt(Val(lblSelected.Tag)) > 0 Then Exit Try
                End If
            Else
                Exit Try
            End If

            ' The monthly table name comes from the first six characters of Ymd, so a yyyyMMdd
            ' date gives "jy" followed by yyyyMM.
            Dim tTag As String = "jy" & Strings.Left(Ymd, 6)
            Dim pBase As HashSet(Of String) = New HashSet(Of String)()
            Dim tbase As String = SettingsText.양방진료실_개인정신치료경과기록문구

            ' If the template holds the <<key>> token, the lambda replaces every occurrence of it
            ' with s and stores the result. Codes whose token is absent add nothing. Because pBase
            ' is a HashSet, a code seen twice with the same name yields a single paragraph.
            Dim lambda_tbase = Sub(key As String, s As String)
                                   If Not tbase.Contains("<<" & key & ">>") Then Exit Sub
                                   tbase = tbase.Replace("<<" & key & ">>", s)
                                   pBase.Add(tbase)
                                   ' The template is restored after each hit so every paragraph
                                   ' starts from the clean text. Without this, substitutions would
                                   ' pile up in one string.
                                   tbase = SettingsText.양방진료실_개인정신치료경과기록문구
                               End Sub


            ' For the visit date itself the unsaved rows on the prescription screen are used.
            ' Other dates read stored rows instead.
            If Ymd = Jr.Ymd Then
                Dim sh As SheetView = CType(Public_Main.frmPrescription, frmPrescriptions).PrescriptionSpread.Sheets("진료내역")
                ' GetLastNonEmptyRow gives -1 for an empty sheet, so the loop body never runs.
                For r As Integer = 0 To sh.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                    Dim hcode As String = Trim(sh.Cells(r, sh.Columns("항").Index).Value)
                    Dim mcode As String = Trim(sh.Cells(r, sh.Columns("목").Index).Value)
                    ' This is the same 항/목 filter that the SQL below applies through jy_hcode =
                    ' '07' and jy_mcode IN ('11', '13').
                    If hcode = "07" And (mcode = "11" Or mcode = "13") Then
                        Dim yscode As String = Trim(sh.Cells(r, sh.Columns("전산코드").Index).Value)
                        If yscode = "" Then Continue For
                        Dim ysmyung As String = Trim(sh.Cells(r, sh.Columns("명칭").Index).Value)
                        ' Any ProgGubun other than "B" substitutes every code. "B" substitutes
                        ' only NN100, and only while the 의사지시기록정신치료자동입력 setting is on.
                        If ProgGubun <> "B" OrElse
                            (BaseListR.정신과.의사지시기록정신치료자동입력 AndAlso
                                yscode = "NN100") Then
                            lambda_tbase.Invoke(yscode, ysmyung)
                        End If
                    End If
                Next
            Else
                ' Only non-discontinued rows are read, one per code because of GROUP BY. Backticks
                ' in the table name are doubled. No ProgGubun "B" restriction is applied on this
                ' path.
                Dim sql = String.Format("
                SELECT jy_yscode, jy_myung FROM `{0}`
                WHERE jy_saup = '{1}' 
                AND jy_weibgu = '{2}' 
                AND jy_chart = '{3}' 
                AND jy_yuhyung = '{4}' 
                AND jy_jinchal = '{5}' 
                AND jy_ymd = '{6}' 
                AND jy_hcode = '07'
                AND jy_mcode IN ('11', '13')
                AND jy_dc <> '1' 
                GROUP BY jy_yscode ",
                    tTag.Replace("`", "``"), EscapeSql(Jr.Saup), EscapeSql(Jr.Weibgu), EscapeSql(Jr.Chart),
                    EscapeSql(Jr.Yuhyung), EscapeSql(Jr.Jinchal), EscapeSql(Ymd))
                Dim mrd = MyReader(DbConnection, sql, WSREC.JinryoDir & Jr.Saup)
                If mrd.HasRows Then
                    Do While mrd.Read
                        Dim yscode As String = Trim(mrd("jy_yscode") & "")
                        Dim ysname As String = Trim(mrd("jy_myung") & "")
                        lambda_tbase.Invoke(yscode, ysname)
                    Loop
                End If
                mrd.Close()
                mrd.Dispose()
            End If
            If pBase.Count > 0 Then
                ' Paragraphs are separated by three line feeds and the text ends with two. When
                ' nothing matched, the existing text is left alone.
                txtProgress.Text = Join(pBase.ToArray, vbLf & vbLf & vbLf) & vbLf & vbLf
                If mySet.DoctorRecord_FontSetting IsNot Nothing Then
                    txtProgress.Font = mySet.DoctorRecord_FontSetting
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmDoctorRecords_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AllLoadSettingLoad()

        ' The past-date panel appears only when the program name ends in "수납등록".
        If Strings.Right(Public_Main.PGNAME, 4) = "수납등록" Then pnlPastYmd.Visible = True
        ' Outside the two clinic programs, the tab strip, text panel and top panel are hidden and
        ' the list fills the control. chkNode is forced on, and chkAll moves into pnlHisSet at a
        ' fixed position.
        If Not tJinchalCheck Then
            tabMain.Visible = False
            PnlText.Visible = False
            pnlTop.Visible = False
            pnlList.Dock = DockStyle.Fill
            chkNode.Checked = True
            pnlHisSet.Visible = True
            pnlHisSet.Controls.Add(chkAll)
            chkAll.Location = New Point(10, 3)
            chkAll.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        End If
        ' The flag is raised only after loading, so tab events fired during setup do not trigger
        ' reloads.
        FormLoadChk = True
    End Sub

    Private Sub tabMain_SelectedTabChanged(sender As Object, e As TabStripTabChangedEventArgs) Handles tabMain.SelectedTabChanged
        ' The flag is lowered while settings reload so that re-entrant tab events are ignored. The
        ' sheet index mirrors the tab index, which ConferCCLoad relies on.
        If FormLoadChk Then
            sprHis.ActiveSheetIndex = tabMain.SelectedTabIndex
            FormLoadChk = False
            AllLoadSettingLoad()
            FormLoadChk = True
            ' The list reloads only when a chart number is entered, and it does not reload the
            ' chart itself.
            If Not Public_Main.txt_Chart.Text = "" Then
                ListLoad(False)
            End If
        End If
    End Sub

    Private Sub ControlEanbled(bool As Boolean)
        pnlTop.Enabled = bool
    End Sub

    ''' <summary>
    ''' With ChartLoad, the remembered selection is reset and the chart reloaded first.
    ''' loadOnlyProgress leaves tabs 1 and 2 untouched.
    ''' </summary>
    Private Sub ListLoad(Optional ChartLoad As Boolean = True,
                         Optional loadOnlyProgress As Boolean = False)
        Dim jr As jrRecord = Public_Main.Jr
        If ChartLoad Then SelectRemember("", 0)
        ControlEanbled(False)
        Try
            If ChartLoad Then
                ProgressChartLoad(jr, jr.Ymd, False)
            End If
            Select Case tabMain.SelectedTabIndex
                Case 0
                    ProgressRead(jr, Public_Main.IT, jr.Ymd, False, False, False)
                Case 1
                    If Not loadOnlyProgress Then
                        ConferCCLoad()
                    End If
                Case 2
                    If Not loadOnlyProgress Then
                        ConferCCLoad(jr.Jinchal)
                    End If
            End Select
        Catch ex As Exception
            ' Errors are shown to the user, and the top panel is re-enabled afterwards in every
            ' case.
            Msg(ex.Message, MessageBoxButtons.OK, 1, "")
        End Try
        ControlEanbled(True)
    End Sub
    ''' <summary>
    ''' Section "03" is used for ProgGubun "A" and "04" for everything else. The Jinchal filter
    ''' applies only on sheet 2, so tab 1 lists every node in the section.
    ''' </summary>
    Private Sub ConferCCLoad(Optional sJinchal As String = "")
        Dim tSection As String = If(ProgGubun = "A", "03", "04")
        Dim tHanbang As Boolean = Public_Main.HanBang
        Dim sh = sprHis.ActiveSheet
        ' The sheet is cleared before the tree is rebuilt. An empty node list leaves it empty.
        sh.RowCount = 0
        Dim prevLBunryu As Integer = -1
        Dim CcList = CcRepository.GetCcNodes(tSection, If(sprHis.ActiveSheetIndex = 2, sJinchal, ""))
        Dim groupByLB = CcList.GroupBy(Function(g) g.LBunryu).OrderBy(Function(g) g.Key)
        If groupByLB.Count > 0 Then
            For Each LBGroup In groupByLB
                MarkDeleteNode(LBGroup)
                SetGroupNode(LBGroup, 0, Nothing)
                Select_Node_BackColor(LBGroup, 0)
                ' The full list is filtered again by key, which gives the same members as LBGroup.
                Dim tCcGroups = CcList.FindAll(
                    Function(x)
                        Return x.LBunryu = LBGroup.Key
                    End Function)
                Dim groupByMB = tCcGroups.GroupBy(Function(g1) g1.MBunryu).OrderBy(Function(g1) g1.Key)
                If groupByMB.Count = 0 Then Continue For

                For Each MBGroup In groupByMB
                    MarkDeleteNode(MBGroup)
                    SetGroupNode(MBGroup, 1, LBGroup.Key)
                    Select_Node_BackColor(MBGroup, 1)
                    Dim tCcGroups2 = CcList.FindAll(
                        Function(x)
                            ' Medium codes are matched together with their large code, because the
                            ' same medium code may sit under several large groups.
                            Return x.MBunryu = MBGroup.Key And
                                  x.LBunryu = LBGroup.Key
                        End Function)
                    Dim groupBySB = tCcGroups2.GroupBy(Function(g2) g2.SBunryu).OrderBy(Function(g2) g2.Key)
                    If groupBySB.Count = 0 Then Continue For

                    For Each SBGroup In groupBySB
                        MarkDeleteNode(SBGroup)
                        SetGroupNode(SBGroup, 2, MBGroup.Key)
                        Select_Node_BackColor(SBGroup, 2)
                    Next
                Next
            Next
            ' The row count is trimmed to the last row that holds data.
            sh.RowCount = sh.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            SetHideNodes()
        End If

    End Sub
    ''' <summary>
    ''' While chkNode is unchecked, this finds the first checkbox row to pass on. A row 0 captioned
    ''' "미등록" is skipped. If row 0 has any other checkbox caption, or no checkbox row exists at all,
    ''' nRow stays 0.
    ''' </summary>
    Private Sub SetHideNodes()
        Dim sh = sprHis.ActiveSheet
        Dim nRow As Integer
        If chkNode.Checked = False Then
            For i As Integer = 0 To sh.RowCount - 1
                ' Rows with no cell type give Nothing through ?. and are passed over.
                If sh.Cells(i, 0).CellType?.GetType = GetType(CellType.CheckBoxCellType) Then
                    If i = 0 Then
                        If CType(sh.Cells(i, 0).CellType, CellType.CheckBoxCellType).Caption = "미등록" Then
                            Continue For
                        Else
                            Exit For
                        End If
                    Else
                        nRow = i
                        Exit For
                    End If
                End If
            Next
            sNode_HideMode(sh, nRow, 2, 1, 0)
        End If
    End Sub
    ''' <summary>
    ''' Looks up the group name for a section, level index and code, with gb_gubun '00'. When no row
    ''' matches, the code itself is returned.
    ''' </summary>
    Private Function GroupNameSeek(section As String,
                                   bunryu As String,
                                   index As Integer) As String
        Dim sql = ""
        Dim result = bunryu
        sql = String.Format("
            SELECT gb_groupname FROM groupbase 
            WHERE gb_section = '{0}'
            AND gb_gubun = '00'
            AND gb_index = '{1}'
            AND gb_group = '{2}'", EscapeSql(section), index, EscapeSql(bunryu))

        Dim dtg As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If dtg.Rows.Count > 0 Then
            result = Trim(dtg.Rows(0)("gb_groupname") & "")
        End If
        dtg.Dispose()
        Return result
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' After a successful save the chart and progress are reloaded, but the node tabs are not.
        If mSave(Public_Main.JR) Then
            ListLoad(True, True)
        End If
    End Sub

    ''' <summary>
    ''' A selected note is looked up directly by prog_auto. Otherwise the note is matched by its
    ''' identifying fields plus a time prefix, so HHmm "0930" matches prog_time "093015". The value
    ''' returned is the found prog_auto as text, or "0" when nothing is found.
    ''' </summary>
    Public Function progAutoSeek(progGubun As String,
                                  Saup As String,
                                  Weibgu As String,
                                  Chart As String,
                                  Yuhyung As String,
                                  Jinchal As String,
                                  Ymd As String,
                                  HHmm As String,
                                  Optional ByRef oProgress As String = "",
                                  Optional ByRef oprogTime As String = "",
                                  Optional ByRef userName As String = Nothing) As String
        Dim tmpAuto As Integer = CInt(Val(lblSelected.Tag))
        Dim sql As String

        If tmpAuto > 0 Then
            sql = "SELECT prog_auto, prog_progress, prog_time, prog_username"
            sql &= " FROM progressnote "
            sql &= " WHERE prog_auto = " & tmpAuto
            sql &= "  AND prog_dup = 1 "
            sql &= "  AND prog_dc <> '1' "
        Else
            sql = "SELECT prog_auto, prog_progress, prog_time, prog_username"
            sql &= " FROM progressnote "
            sql &= " WHERE prog_gubun = '" & EscapeSql(progGubun) & "' "
            sql &= "  AND prog_saup = '" & EscapeSql(Saup) & "' "
            sql &= "  AND prog_weibgu = '" & EscapeSql(Weibgu) & "' "
            sql &= "  AND prog_chart = '" & EscapeSql(Chart) & "' "
            sql &= "  AND prog_yuhyung = '" & EscapeSql(Yuhyung) & "' "
            sql &= "  AND prog_jinchal = '" & EscapeSql(Jinchal) & "' "
            sql &= "  AND prog_ymd = '" & EscapeSql(Ymd) & "' "
            sql &= "  AND prog_time LIKE '" & EscapeSql(HHmm) & "%' "
            sql &= "  AND prog_dup = 1 "
            sql &= "  AND prog_dc <> '1' "
        End If
        Dim dtmyProg As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        ' The ByRef outputs are cleared when no row matches. With several matches only the first
        ' is used, and with no ORDER BY its choice is unspecified.
        If dtmyProg.Rows.Count = 0 Then
            tmpAuto = 0
            oProgress = ""
            oprogTime = ""
            userName = ""
        Else
            Dim dr = dtmyProg.Rows(0)
            tmpAuto = dr("prog_auto")
            oProgress = SqlStr(RTrim(dr!prog_progress & ""), 0)
            oprogTime = Trim(dr!prog_time & "")
            userName = Trim(dr!prog_username & "")
        End If
        dtmyProg.Dispose()
        Return tmpAuto
    End Function

    ''' <summary>
    ''' True only for the programs "진료실" and "한방진료실".
    ''' </summary>
    Private ReadOnly Property tJinchalCheck As Boolean
        Get
            Dim sct = Public_Main.PGName
            If sct = "진료실" OrElse sct = "한방진료실" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public Function mSave(Jr As jrRecord) As Boolean
        Return mSave(Jr, True)
    End Function

    Private Shared Function EscapeSql(value As Object) As String
        ' Appending "" turns Nothing into an empty string before MySqlHelper escapes the value for
        ' a single-quoted literal.
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value & "")
    End Function

    ''' <summary>
    ''' The check applies only when the user's Part is not "9", Bu is "06" and userId is non-empty.
    ''' IDs are compared case-insensitively. When they differ, a message names the author and the
    ''' blocked action (delete or edit), and the function returns False.
    ''' </summary>
    Private Function CheckID(userId As String, Optional isDelete As Boolean = False) As Boolean
        If CurrentUser.Part <> "9" AndAlso CurrentUser.Bu = "06" AndAlso userId <> "" Then
            If userId?.ToLower <> CurrentUser.ID?.ToLower Then
                Dim userName As String = MemberData.GetModel(userId, "user_name", Nothing).name
                Msg($"다른 유저({userId} - {userName})가 작성한 기록은 {If(isDelete, "삭제", "수정")}할 수 없습니다.", MessageBoxButtons.OK, 1, "")
                Return False
            End If
        End If
        Return True
    End Function

End Class
