' Shows and edits dated text entries from the progressnote table for the chart held in
' Public_Main.JR. A history grid lists past entries, a rich text editor holds the current one, and
' two code trees built from the cc table supply text to insert. mSearch and Environment_Setting
' are the entry points from outside. ElapsedRecord fills the grid and Txt_Record fills the editor,
' with txt_Document.Tag carrying the prog_auto of the loaded row (0 when none) and LoadDocument
' holding a copy of what was last loaded or saved. Tab changes decide which list is visible and
' reload it, tree nodes fetch their codes on first expansion, and double-clicks move text into the
' editor.
Imports DevComponents.DotNetBar
Imports DevComponents.AdvTree
Imports DevComponents.Editors
Imports cspModCommon.modCommon
Public Class frmElapsedRecord
    ''' <summary>
    ''' Declared without a type, so it is Object and every member used through it (Schedule, It, JR,
    ''' PGNAME, txt_Chart and so on) is resolved late-bound at run time; a misspelled member fails
    ''' only when that line runs.
    ''' </summary>
    Public Public_Main

    ''' <summary>
    ''' Stays True until the Load handler finishes, so tab-change events raised while the form is
    ''' being built do not query the database.
    ''' </summary>
    Private OpenFlag As Boolean = True

    Private DocumentChanged As Boolean = False

    ''' <summary>
    ''' Public copy of the editor content as last loaded or saved; Txt_Record, the header-row
    ''' double-click and btn_Save refresh it, and mCancel empties it.
    ''' </summary>
    Public LoadDocument As New DevComponents.DotNetBar.Controls.RichTextBoxEx

    ''' <summary>
    ''' 환경설정 세팅
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Environment_Setting()

        ' The record date starts from Public_Main.Schedule rather than today, while the time takes
        ' the clock; mCancel then empties the grid, trees and editor.
        dt_Ymd.Value = Format(Public_Main.Schedule, "yyyy-MM-dd")
        dt_Time.Value = Date.Now()

        '추가
        Call mCancel()

    End Sub

    ''' <summary>
    ''' 화면 클리어
    ''' </summary>
    Public Sub mCancel()
        ' Clears the visible lists and the editor; Tag 0 marks that no progressnote row
        ' (prog_auto) is loaded.
        sgc_History.PrimaryGrid.Rows.Clear()
        adt_CodeList.Nodes.Clear()
        adt_JinchalList.Nodes.Clear()
        txt_Document.Text = ""
        txt_Document.Rtf = ""
        txt_Document.Tag = 0
        LoadDocument.Text = ""
        LoadDocument.Rtf = ""
    End Sub

    ''' <summary>
    ''' Fills the history grid for a range around JR.Ymd, then loads that day's entry into the
    ''' editor; JR's other fields are passed through as they stand.
    ''' </summary>
    Public Sub mSearch(JR As cspCalculateStructure.clsCalculateStructure.jrRecord)
        Call ElapsedRecord(JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Jinchal, JR.Ymd)

        Call Txt_Record(JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Jinchal, JR.Ymd)
    End Sub

    ''' <summary>
    ''' Nothing becomes an empty string, so the SQL literal is '' instead of failing; other values
    ''' go through MySqlHelper.EscapeString before they are placed between single quotes below.
    ''' </summary>
    Private Shared Function SqlEscape(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(Value)
    End Function

    ''' <summary>
    ''' 경과 기록 로드
    ''' </summary>
    ''' <param name="Saup"></param>
    ''' <param name="Weibgu"></param>
    ''' <param name="Chart"></param>
    ''' <param name="Yuhyung"></param>
    ''' <param name="Jinchal"></param>
    ''' <param name="Ymd"></param>
    ''' <remarks></remarks>
    Private Sub ElapsedRecord(ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Yuhyung As String, ByVal Jinchal As String, ByVal Ymd As String, Optional allLoad As Boolean = False)
        Dim sgp_History As DevComponents.DotNetBar.SuperGrid.GridPanel = sgc_History.PrimaryGrid
        Dim SELECT_Table As New DataTable

        Dim Sql As String
        Dim StartDate As String = ""
        Dim EndDate As String = ""
        Dim jinchalName As String = ""

        ' With no reference date there is no range to query, so the grid is left as it was.
        If Trim(Ymd) = "" Then Exit Sub

        ' Weibgu "1" takes its range from Public_Main.It: start at Chungymd when the third
        ' character of Setup42 is Y, otherwise at Ibymd, and end at Teymd; each of these that is
        ' blank falls back to Ymd itself.
        If Trim(Weibgu) = "1" Then
            If UCase(Mid(Trim(WSREC.Setup42), 3, 1)) = "Y" Then
                If Trim(Public_Main.It.Chungymd) = "" Then
                    StartDate = Ymd
                Else
                    StartDate = Public_Main.It.Chungymd
                End If
            Else
                If Trim(Public_Main.It.Ibymd) = "" Then
                    StartDate = Ymd
                Else
                    StartDate = Public_Main.It.Ibymd
                End If
            End If

            If Trim(Public_Main.It.Teymd) = "" Then
                EndDate = Ymd
            Else
                EndDate = Public_Main.It.Teymd
            End If

        Else
            ' Other Weibgu values look back 60 days and end at the yyyyMM of Ymd joined to
            ' NalsuGaesan2's result for that year and month; e.g. for Ymd 20240315, if Dtrim
            ' yields that date, StartDate is 20240115.
            StartDate = Format(DateAdd("d", -60, Dtrim(Ymd)), "yyyyMMdd")
            EndDate = Mid(Ymd, 1, 6) & NalsuGaesan2(Mid(Ymd, 1, 4), Mid(Ymd, 5, 2))
        End If
        sgp_History.Rows.Clear()
        Sql = ""
        Sql = Sql & vbLf & "SELECT prog_auto, prog_ymd, prog_weibgu, prog_yuhyung, prog_jinchal, prog_dup, prog_time, prog_progress, prog_rtf, prog_username, prog_indate, prog_saup, prog_chart "
        ' Codes in prog_yuhyung and prog_weibgu become display labels in SQL; a code outside the
        ' listed ones gives NULL for that label.
        Sql = Sql & vbLf & "      ,(case when prog_yuhyung = '04' then '보험'"
        Sql = Sql & vbLf & "             when prog_yuhyung = '05' then '의급'"
        Sql = Sql & vbLf & "             when prog_yuhyung = '06' then '일반'"
        Sql = Sql & vbLf & "             when prog_yuhyung = '07' then '자보'"
        Sql = Sql & vbLf & "             when prog_yuhyung = '08' then '산재'"
        Sql = Sql & vbLf & "             when prog_yuhyung = '09' then '100%' end) as yuhyung"
        Sql = Sql & vbLf & "      ,(Case when prog_weibgu = '1' then '입원'"
        Sql = Sql & vbLf & "             when prog_weibgu = '2' then '외래' end) as weibgu"
        Sql = Sql & vbLf & "FROM progressnote "
        Sql = Sql & vbLf & "WHERE prog_gubun = 'A' "
        ' allLoad, driven by chkAll, drops only the prog_saup filter, so entries from every saup
        ' for the chart show; prog_gubun 'A' and prog_dc not '1' still apply.
        If allLoad = False Then Sql = Sql & vbLf & "  AND prog_saup = '" & SqlEscape(Saup) & "' "
        Sql = Sql & vbLf & "  AND prog_chart = '" & SqlEscape(Chart) & "' "
        Sql = Sql & vbLf & "  AND prog_ymd >= '" & SqlEscape(StartDate) & "'"
        Sql = Sql & vbLf & "  AND prog_ymd <= '" & SqlEscape(EndDate) & "'"
        Sql = Sql & vbLf & "  AND prog_dc <> '1' "
        ' Newest first: date then time descending, with ties settled by weibgu, yuhyung and
        ' prog_dup ascending.
        Sql = Sql & vbLf & "ORDER BY prog_ymd DESC, prog_time DESC, prog_weibgu ASC, prog_yuhyung ASC, prog_dup ASC "

        SELECT_Table = My_SELECT(DbConnection, Sql, WSREC.DBDir)

        If SELECT_Table.Rows.Count > 0 Then


            sgc_History.BeginUpdate()

            For DS_Index As Integer = 0 To SELECT_Table.Rows.Count - 1
                Dim GridRow As New DevComponents.DotNetBar.SuperGrid.GridRow
                ' The writer name comes from prog_username when that resolves to a name;
                ' otherwise, or when username is blank, prog_jinchal is looked up as of prog_ymd.
                If Trim(SELECT_Table.Rows(DS_Index)("prog_username")) <> "" Then
                    jinchalName = userNameSeek(SELECT_Table.Rows(DS_Index)("prog_username"))
                    If Trim(jinchalName) = "" Then
                        jinchalName = doctorNameSeek(SELECT_Table.Rows(DS_Index)("prog_jinchal"), SELECT_Table.Rows(DS_Index)("prog_ymd"))
                    End If
                Else
                    jinchalName = doctorNameSeek(SELECT_Table.Rows(DS_Index)("prog_jinchal"), SELECT_Table.Rows(DS_Index)("prog_ymd"))
                End If
                ' Header row cells are blank, display line, prog_auto, prog_ymd, prog_time and
                ' level 1; the double-click handler reads them back by column name and treats LV 1
                ' as a header.
                GridRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                ' Display line is the date, the first four time characters through Ttrim, then " /
                ' 【name】☞『weibgu,yuhyung』".
                GridRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(" " & Dtrim(SELECT_Table.Rows(DS_Index)("prog_ymd")) & " " & Ttrim(Mid(SELECT_Table.Rows(DS_Index)("prog_time"), 1, 4)) & " / 【" & Trim(jinchalName) & "】☞『" & SELECT_Table.Rows(DS_Index)("weibgu") & "," & SELECT_Table.Rows(DS_Index)("yuhyung") & "』"))

                GridRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(SELECT_Table.Rows(DS_Index)("prog_auto")))
                GridRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(SELECT_Table.Rows(DS_Index)("prog_ymd")))
                GridRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(SELECT_Table.Rows(DS_Index)("prog_time")))
                GridRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(1))

                sgp_History.Rows.Add(GridRow)
                GridRow.ReadOnly = True
                GridRow.CellStyles.Default.BorderThickness.Bottom = 2

                ' Each header gets one child row with the body: progress text, prog_auto, progress
                ' again, prog_rtf and level 2. The fifth cell holds prog_time in the header but
                ' prog_rtf here, so PROGTIME read on a child yields the RTF.
                Dim GridRow1 As New DevComponents.DotNetBar.SuperGrid.GridRow
                GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(SELECT_Table.Rows(DS_Index)("prog_progress")))
                GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(SELECT_Table.Rows(DS_Index)("prog_auto")))
                GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(SELECT_Table.Rows(DS_Index)("prog_progress")))
                GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(SELECT_Table.Rows(DS_Index)("prog_rtf")))
                GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(2))

                GridRow.Rows.Add(GridRow1)
                GridRow1.CellStyles.Default.AllowMultiLine = DevComponents.DotNetBar.SuperGrid.Style.Tbool.True
                GridRow1.CellStyles.Default.AllowWrap = DevComponents.DotNetBar.SuperGrid.Style.Tbool.True

                ' Expanded so each entry's body shows without a click.
                GridRow.Expanded = True
            Next
            sgc_History.EndUpdate()
        Else
            ' No rows gives a single two-cell row; having fewer than 6 cells, it is ignored by the
            ' double-click handler.
            sgc_History.BeginUpdate()
            Dim GridRowT As New DevComponents.DotNetBar.SuperGrid.GridRow
            GridRowT.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
            GridRowT.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell("해당사항없음"))
            sgp_History.Rows.Add(GridRowT)
            sgc_History.EndUpdate()
        End If
        SELECT_Table = Nothing
    End Sub
    ''' <summary>
    ''' 경과 텍스트 로드.
    ''' </summary>
    ''' <param name="Saup"></param>
    ''' <param name="Weibgu"></param>
    ''' <param name="Chart"></param>
    ''' <param name="Yuhyung"></param>
    ''' <param name="Jinchal"></param>
    ''' <param name="Ymd"></param>
    ''' <remarks></remarks>
    Private Sub Txt_Record(ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Yuhyung As String, ByVal Jinchal As String, ByVal Ymd As String)
        Dim SELECT_Table As New DataTable

        Dim Sql As String
        Sql = ""
        Sql = Sql & vbLf & "SELECT prog_auto, prog_ymd, prog_weibgu, prog_yuhyung, prog_jinchal, prog_dup, prog_time, prog_progress, prog_rtf, prog_username, prog_indate, prog_saup, prog_chart "
        Sql = Sql & vbLf & "FROM progressnote "
        Sql = Sql & vbLf & "WHERE prog_gubun = 'A' "
        Sql = Sql & vbLf & "  AND prog_saup = '" & SqlEscape(Saup) & "' "
        Sql = Sql & vbLf & "  AND prog_chart = '" & SqlEscape(Chart) & "' "
        ' Only Saup, Chart and Ymd narrow this query; with several entries that day, the ordering
        ' puts the latest time first and only row 0 is loaded.
        Sql = Sql & vbLf & "  AND prog_ymd = '" & SqlEscape(Ymd) & "'"
        Sql = Sql & vbLf & "  AND prog_dc <> '1' "
        Sql = Sql & vbLf & "ORDER BY prog_ymd DESC, prog_time DESC, prog_weibgu ASC, prog_yuhyung ASC, prog_dup ASC "

        SELECT_Table = My_SELECT(DbConnection, Sql, WSREC.DBDir)

        If SELECT_Table.Rows.Count > 0 Then
            ' Text is set before Rtf, so a stored RTF replaces the plain text with its formatted
            ' version; Tag keeps prog_auto to identify the loaded row.
            txt_Document.Text = SELECT_Table.Rows(0)("prog_progress")
            txt_Document.Rtf = SELECT_Table.Rows(0)("prog_rtf")
            txt_Document.Tag = SELECT_Table.Rows(0)("prog_auto")
            LoadDocument.Text = txt_Document.Text
            LoadDocument.Rtf = txt_Document.Rtf
        End If
    End Sub

    Private Sub ProgressChartLoad(ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Yuhyung As String, ByVal Jinchal As String, ByVal Ymd As String)
        Dim SELECT_Table As New DataTable

        Dim Sql As String
        Dim ArgJinchal As String = ""
        Dim OldProgress As String = ""
        Dim OldRtf As String = ""
        Dim OldTime As String = ""

        ' The writer code defaults to Jinchal but becomes Public_Main.PJINCHAL when Setup229 is
        ' not Y, PassYn is True and PJINCHAL is not blank.
        ArgJinchal = Jinchal
        If UCase(WSREC.Setup229) <> "Y" And WSREC.PassYn = True And Trim(Public_Main.PJINCHAL) <> "" Then
            ArgJinchal = Public_Main.PJINCHAL
        End If

        Sql = ""
        Sql = Sql & vbLf & "SELECT prog_auto, prog_time, prog_progress, prog_rtf, prog_indate"
        Sql = Sql & vbLf & "FROM progressnote "
        Sql = Sql & vbLf & "WHERE prog_gubun = 'A' "
        Sql = Sql & vbLf & "  AND prog_saup = '" & SqlEscape(Saup) & "' "
        Sql = Sql & vbLf & "  AND prog_weibgu = '" & SqlEscape(Weibgu) & "' "
        Sql = Sql & vbLf & "  AND prog_chart = '" & SqlEscape(Chart) & "' "
        Sql = Sql & vbLf & "  AND prog_yuhyung = '" & SqlEscape(Yuhyung) & "' "
        Sql = Sql & vbLf & "  AND prog_jinchal = '" & SqlEscape(ArgJinchal) & "' "
        Sql = Sql & vbLf & "  AND prog_ymd = '" & SqlEscape(Ymd) & "' "
        ' Reads only the prog_dup = 1 entry for that exact saup, weibgu, chart, yuhyung, writer
        ' and date.
        Sql = Sql & vbLf & "  AND prog_dup = 1 "
        Sql = Sql & vbLf & "  AND prog_dc <> '1' "
        SELECT_Table = My_SELECT(DbConnection, Sql, WSREC.DBDir)

        ' With no row the editor is emptied and the time defaults to the clock as HHmm, e.g. 14:07
        ' becomes 1407.
        If SELECT_Table.Rows.Count = 0 Then
            OldProgress = ""
            OldRtf = ""
            OldTime = Format(Date.Now, "HHmm")
        Else
            Dim MaxAuto As Double = SELECT_Table.Rows(0)("prog_auto")

            OldProgress = RTrim(SELECT_Table.Rows(0)("prog_progress") & "")
            OldRtf = RTrim(SELECT_Table.Rows(0)("prog_rtf") & "")
            ' Time is the first four characters of prog_time; when blank, characters 9 to 12 of
            ' prog_indate are used, e.g. 0930 from 202403150930.
            OldTime = Mid(Trim(SELECT_Table.Rows(0)("prog_time") & ""), 1, 4)
            If Trim(OldTime) = "" Then
                OldTime = Mid(Trim(SELECT_Table.Rows(0)("prog_indate") & ""), 9, 4)
            End If
        End If
        SELECT_Table = Nothing

        ' RTF is loaded first for formatting; if its plain text differs from prog_progress, the
        ' stored text replaces it and the formatting goes, so prog_progress wins when the two
        ' disagree.
        If Trim(OldRtf) <> "" Then
            txt_Document.Rtf = OldRtf
            If Trim(txt_Document.Text) <> Trim(OldProgress) Then
                txt_Document.Text = OldProgress
            End If
        Else
            txt_Document.Text = OldProgress
        End If
        ' Only a numeric time reaches dt_Time, so any other value leaves the picker as it was.
        If IsNumeric(OldTime) = True Then
            dt_Time.Text = Ttrim(OldTime)
        End If

    End Sub
    ''' <summary>
    ''' 약속조회 컨퍼런스 참가자 리스트
    ''' </summary>
    ''' <param name="Tree"></param>
    ''' <param name="sJinchal"></param>
    ''' <remarks></remarks>
    Private Sub ConferCCLoad(ByVal Tree As DevComponents.AdvTree.AdvTree, Optional ByVal sJinchal As String = "")
        Dim SELECT_Table As New DataTable
        Dim Bunryu As String
        Dim Sql As String = ""

        Tree.Nodes.Clear()
        Sql = ""
        ' Distinct categories of cc_gubun '03' codes, with '' and NULL folded into '00' so they
        ' form one category; sJinchal narrows them to one writer's codes.
        Sql = Sql & vbLf & "SELECT DISTINCT (case when cc_bunryu = '' then '00'"
        Sql = Sql & vbLf & "             when cc_bunryu is null then  '00'"
        Sql = Sql & vbLf & "             else cc_bunryu end ) as cc_bunryu"
        Sql = Sql & vbLf & "FROM cc"
        Sql = Sql & vbLf & "WHERE cc_gubun = '03'"
        If sJinchal <> "" Then Sql = Sql & vbLf & "  AND cc_jinchal = '" & SqlEscape(sJinchal) & "' "
        Sql = Sql & vbLf & "ORDER BY cc_bunryu"
        SELECT_Table = My_SELECT(DbConnection, Sql, WSREC.DBDir)


        If SELECT_Table.Rows.Count > 0 Then
            Tree.BeginUpdate()
            For listCount As Integer = 0 To SELECT_Table.Rows.Count - 1

                ' '00' gets the label 미등록; other categories take their name from ktNameSeek with
                ' "A5" and HanBang, or show the raw code when no name comes back.
                If Trim(SELECT_Table.Rows(listCount)("cc_bunryu")) = "00" Then
                    Bunryu = "미등록"
                Else
                    Bunryu = ktNameSeek("A5", SELECT_Table.Rows(listCount)("cc_bunryu"), Public_Main.HanBang)
                    If Bunryu = "" Then Bunryu = SELECT_Table.Rows(listCount)("cc_bunryu")

                End If


                Dim TreeNode = New Node

                ' BeforeExpand matches Name against cc_bunryu, with 미등록 mapped to '' or NULL. Tag 1
                ' marks a category node and Tag 2 a code node.
                TreeNode.Text = Bunryu
                TreeNode.Name = SELECT_Table.Rows(listCount)("cc_bunryu")
                TreeNode.Tag = 1
                Tree.Nodes.Add(TreeNode)

                ' Visible shows an expand arrow on a node that has no children yet; Expand then
                ' raises BeforeExpand, which loads its codes. Nodes(listCount) is the node just
                ' added, since the tree was cleared at the start.
                TreeNode.ExpandVisibility = eNodeExpandVisibility.Visible
                Tree.Nodes(listCount).Expand()
            Next
            Tree.EndUpdate()
        End If
        SELECT_Table = Nothing
    End Sub

    Private Sub frmElapsedRecord_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' In 병동등록 mode only the history list remains, filling the form; tabs, editor, menus and
        ' code trees are hidden.
        If Public_Main.PGNAME = "병동등록" Then
            tab_Main.Visible = False
            pnl_Document.Visible = False
            Pnl_Menu.Visible = False
            Pnl_List.Dock = DockStyle.Fill
            adt_CodeList.Visible = False
            adt_JinchalList.Visible = False
        End If

        ' From here on tab changes may trigger loads.
        OpenFlag = False
    End Sub

    Private Sub sgc_History_RowDoubleClick(sender As Object, e As DevComponents.DotNetBar.SuperGrid.GridRowDoubleClickEventArgs) Handles sgc_History.RowDoubleClick
        Dim gridRow1 As DevComponents.DotNetBar.SuperGrid.GridRow
        ' ActiveRow is the row just double-clicked; rows with fewer than 6 cells carry no entry
        ' and are skipped.
        gridRow1 = DirectCast(sgc_History.PrimaryGrid.ActiveRow, DevComponents.DotNetBar.SuperGrid.GridRow)
        If gridRow1.Cells.Count < 6 Then
            e.Cancel = True
            Exit Sub
        End If
        ' In 병동등록 mode a body row's Myung cell is made read-only and nothing goes into the editor.
        If Public_Main.PGName = "병동등록" Then
            If gridRow1.Cells("LV").Value = 2 Then
                gridRow1.Cells("Myung").ReadOnly = True
            End If
        Else
            ' Header row: the pickers take the entry's date and time, and the editor loads from
            ' the child Rows(0), with Myung giving text, PROGTIME the RTF and PROGAUTO the row id.
            If gridRow1.Cells("LV").Value = 1 Then
                Dim parentRow1 As DevComponents.DotNetBar.SuperGrid.GridRow
                parentRow1 = gridRow1.Rows(0)
                dt_Ymd.Value = Dtrim(gridRow1.Cells("PROGYMD").Value)
                dt_Time.Value = Ttrim(gridRow1.Cells("PROGTIME").Value)
                txt_Document.Text = parentRow1.Cells("Myung").Value
                txt_Document.Rtf = parentRow1.Cells("PROGTIME").Value
                txt_Document.Tag = parentRow1.Cells("PROGAUTO").Value
                LoadDocument.Text = txt_Document.Text
                LoadDocument.Rtf = txt_Document.Rtf
            ElseIf gridRow1.Cells("LV").Value = 2 Then
                '문서 복사
                With rtxtTemp
                    ' Body row: the RTF goes to the clipboard through rtxtTemp so its formatting
                    ' survives the paste into the editor.
                    .Rtf = gridRow1.Cells("PROGTIME").Value
                    .SelectAll()
                    .Copy()
                End With
                With txt_Document
                    ' Focus plus DoEvents lets the editor take focus before AutoIt sends Enter,
                    ' since the keystroke goes to whatever has focus; the Enter starts a new line
                    ' at the caret before the paste.
                    .Focus()
                    System.Windows.Forms.Application.DoEvents()
                    AutoIt.AutoItX.Send("{Enter}", 0)
                    .Paste()

                End With
            End If
        End If

        ' Cancels the grid's own double-click handling on every path that gets here.
        e.Cancel = True

    End Sub

    Private Sub adt_CodeList_BeforeExpand(sender As Object, e As AdvTreeNodeCancelEventArgs) Handles adt_CodeList.BeforeExpand
        Dim CodeListNode As Node
        Dim SelectTable As New DataTable
        CodeListNode = e.Node
        Dim Sql As String = ""
        ' Codes load only on a category's first expansion; later expansions reuse the children
        ' already added.
        If CodeListNode.Nodes.Count <= 0 Then

            Sql = ""
            Sql = Sql & vbLf & "SELECT  cc_code, cc_etc1, cc_myung"
            Sql = Sql & vbLf & "FROM cc"
            Sql = Sql & vbLf & "WHERE cc_gubun = '03'"
            If CodeListNode.Text = "미등록" Then
                Sql = Sql & vbLf & " and (cc_bunryu = '' or cc_bunryu is null)"
            Else
                Sql = Sql & vbLf & " and cc_bunryu = '" & SqlEscape(CodeListNode.Name) & "'"
            End If
            SelectTable = My_SELECT(DbConnection, Sql, WSREC.DBDir)

            If SelectTable.Rows.Count > 0 Then
                adt_CodeList.BeginUpdate()
                For i As Integer = 0 To SelectTable.Rows.Count - 1
                    Dim Temp = New Node
                    ' Code nodes carry Tag 2 and three added cells after the node's own cell:
                    ' cc_code, cc_etc1 and cc_myung, so Cells(3) is cc_myung for the double-click
                    ' handlers.
                    Temp.Tag = 2
                    Temp.Cells.Add(New Cell(SelectTable.Rows(i)("cc_code")))
                    Temp.Cells.Add(New Cell(SelectTable.Rows(i)("cc_etc1")))
                    Temp.Cells.Add(New Cell(SelectTable.Rows(i)("cc_myung")))
                    CodeListNode.ExpandVisibility = eNodeExpandVisibility.Auto
                    CodeListNode.Nodes.Add(Temp)
                Next
            End If
            adt_CodeList.EndUpdate()
            SelectTable = Nothing
        End If

    End Sub
    Private Sub adt_JinchalList_BeforeExpand(sender As Object, e As AdvTreeNodeCancelEventArgs) Handles adt_JinchalList.BeforeExpand
        Dim CodeListNode As Node
        Dim SelectTable As New DataTable
        CodeListNode = e.Node
        Dim Sql As String = ""
        If CodeListNode.Nodes.Count <= 0 Then

            Sql = ""
            Sql = Sql & vbLf & "SELECT  cc_code, cc_etc1, cc_myung"
            Sql = Sql & vbLf & "FROM cc"
            Sql = Sql & vbLf & "WHERE cc_gubun = '03'"
            If CodeListNode.Text = "미등록" Then
                Sql = Sql & vbLf & " and (cc_bunryu = '' or cc_bunryu is null)"
            Else
                Sql = Sql & vbLf & " and cc_bunryu = '" & SqlEscape(CodeListNode.Name) & "'"
            End If
            ' On the tab at index 2 codes are also limited to Public_Main.JR.Jinchal, matching the
            ' category filter ConferCCLoad applies for the 진료실약속조회 tab.
            If tab_Main.SelectedTabIndex = 2 Then
                Sql = Sql & vbLf & "  AND cc_jinchal = '" & SqlEscape(Public_Main.JR.Jinchal) & "' "
            End If
            SelectTable = My_SELECT(DbConnection, Sql, WSREC.DBDir)

            If SelectTable.Rows.Count > 0 Then
                adt_JinchalList.BeginUpdate()
                For i As Integer = 0 To SelectTable.Rows.Count - 1
                    Dim Temp = New Node
                    Temp.Tag = 2
                    Temp.Cells.Add(New Cell(SelectTable.Rows(i)("cc_code")))
                    Temp.Cells.Add(New Cell(SelectTable.Rows(i)("cc_etc1")))
                    Temp.Cells.Add(New Cell(SelectTable.Rows(i)("cc_myung")))
                    CodeListNode.ExpandVisibility = eNodeExpandVisibility.Auto
                    CodeListNode.Nodes.Add(Temp)
                Next
            End If
            adt_JinchalList.EndUpdate()
            SelectTable = Nothing
        End If
    End Sub

    Private Sub tab_Main_SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs) Handles tab_Main.SelectedTabChanged
        ' Skipped while the form loads and when the main form's chart box is empty; tabs are told
        ' apart by their text.
        If OpenFlag = False AndAlso Public_Main.txt_Chart.Text <> "" Then
            'select index 변경될때 처리
            If tab_Main.SelectedTab.Text = "과거내역" Then
                sgc_History.Visible = True
                adt_CodeList.Visible = False
                adt_JinchalList.Visible = False

                ElapsedRecord(Public_Main.JR.Saup, Public_Main.JR.Weibgu, Public_Main.JR.Chart, Public_Main.JR.Yuhyung, Public_Main.JR.Jinchal, Public_Main.JR.Ymd)
            ElseIf tab_Main.SelectedTab.Text = "약속조회" Then
                sgc_History.Visible = False
                adt_CodeList.Visible = True
                adt_JinchalList.Visible = False
                ConferCCLoad(adt_CodeList)
            ElseIf tab_Main.SelectedTab.Text = "진료실약속조회" Then
                sgc_History.Visible = False
                adt_CodeList.Visible = False
                adt_JinchalList.Visible = True
                ConferCCLoad(adt_JinchalList, Public_Main.JR.Jinchal)

            End If

        End If
    End Sub


    Private Sub adt_History_NodeDoubleClick(sender As Object, e As TreeNodeMouseEventArgs)
        If e.Node.Text <> "해당사항없음" Then
            ' Tag is split on NUL and '$'; field 0 of "2" marks a body entry and fields 1 to 3 are
            ' id, text and RTF. An empty editor takes the whole entry and its Tag, otherwise only
            ' the text is appended after a line feed.
            Dim Temp As String() = e.Node.Tag.Split(ControlChars.NullChar, "$")
            If Temp(0).ToString = "2" Then
                If txt_Document.Text = "" Then
                    txt_Document.Tag = Temp(1).ToString
                    txt_Document.Text = Temp(2).ToString
                    txt_Document.Rtf = Temp(3).ToString
                Else
                    txt_Document.Text = txt_Document.Text & vbLf & Temp(2).ToString
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' 약속조회 컨퍼런스코드 더블클릭시 코드타입에 맞게 파싱한 후 문서로 입력
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub adt_CodeList_NodeDoubleClick(sender As Object, e As TreeNodeMouseEventArgs) Handles adt_CodeList.NodeDoubleClick
        ' Only code nodes (Tag 2) insert text; category nodes (Tag 1) do nothing. cc_myung fills
        ' an empty editor or is appended after a line feed, and assigning Text rewrites the
        ' content without its existing formatting.
        If e.Node.Tag = 2 Then
            If txt_Document.Text = "" Then
                txt_Document.Text = e.Node.Cells(3).Text
            Else
                txt_Document.Text = txt_Document.Text & vbLf & e.Node.Cells(3).Text
            End If
        End If

    End Sub

    Private Sub adt_JinchalList_NodeDoubleClick(sender As Object, e As TreeNodeMouseEventArgs) Handles adt_JinchalList.NodeDoubleClick
        ' Same insertion as the 약속조회 tree, for codes taken from the 진료실약속조회 tree.
        If e.Node.Tag = 2 Then
            If txt_Document.Text = "" Then
                txt_Document.Text = e.Node.Cells(3).Text
            Else
                txt_Document.Text = txt_Document.Text & vbLf & e.Node.Cells(3).Text
            End If
        End If

    End Sub

    Private Sub OnMouseDown(sender As Object, e As MouseEventArgs) Handles txt_Document.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
        End If
    End Sub

    ''' <summary>
    ''' Ln is 1-based from GetLineFromCharIndex while Ch is the 0-based caret index in the whole
    ''' text; e.g. a caret at the start of the line after "abc" shows Ln 2, Ch 4.
    ''' </summary>
    Private Sub UpdateStatusBar()
        'Status bar text (showing the line and character positions)
        CommandStatus.Text = "Ln " & txt_Document.GetLineFromCharIndex(txt_Document.SelectionStart) + 1 & vbTab & "Ch " & txt_Document.SelectionStart
    End Sub

    Private Sub CommandFindNext_Executed(sender As Object, e As EventArgs) Handles CommandFindNext.Executed
        MessageBoxEx.Show("Not implemented yet.")
    End Sub

    Private Sub CommandFind_Executed(sender As Object, e As EventArgs) Handles CommandFind.Executed
        'Figure out the args we have (the text to find)
        Dim cmdSrc As ICommandSource = TryCast(sender, ICommandSource)

        If cmdSrc IsNot Nothing AndAlso TypeOf cmdSrc.CommandParameter Is String Then
            Dim args As String = cmdSrc.CommandParameter.ToString()

            ' The search starts after the current selection, so repeated finds move forward
            ' through the text.
            txt_Document.Find(args, txt_Document.SelectionStart + txt_Document.SelectionLength, RichTextBoxFinds.None)
        End If
    End Sub

#Region "RichTextbox"

    Private Sub com_Font_SelectedIndexChanged(sender As Object, e As EventArgs) Handles com_Font.SelectedIndexChanged
        If com_Font IsNot Nothing AndAlso com_Font.SelectedItem IsNot Nothing Then
            ' Keeps the current size; when a mixed selection leaves SelectionFont as Nothing, the
            ' exception is swallowed and the text stays unchanged.
            Try
                '선택한 폰트로 변경
                Dim font = New Font(com_Font.SelectedItem.ToString(), txt_Document.SelectionFont.Size)
                txt_Document.SelectionFont = font
            Catch
            End Try
        End If
    End Sub

    Private Sub com_FontSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles com_FontSize.SelectedIndexChanged
        If com_FontSize IsNot Nothing AndAlso com_FontSize.SelectedItem IsNot Nothing AndAlso txt_Document.SelectionFont IsNot Nothing Then
            '선택한 사이즈로 변경
            Dim font = New Font(txt_Document.SelectionFont.FontFamily, Single.Parse(com_FontSize.SelectedItem.ToString()))
            txt_Document.SelectionFont = font
        End If
    End Sub

    Private Sub btn_FontBold_Click(sender As Object, e As EventArgs) Handles btn_FontBold.Click
        If txt_Document.SelectionFont Is Nothing Then Exit Sub
        If txt_Document.SelectionFont.Bold Then
            ' Clears only the Bold bit and keeps the others, e.g. Bold plus Italic becomes Italic;
            ' the italic, underline and strike handlers follow the same pattern.
            txt_Document.SelectionFont = New Font(txt_Document.SelectionFont, txt_Document.SelectionFont.Style And Not (txt_Document.SelectionFont.Style And FontStyle.Bold))
        Else
            txt_Document.SelectionFont = New Font(txt_Document.SelectionFont, txt_Document.SelectionFont.Style Or FontStyle.Bold)
        End If
    End Sub

    Private Sub btn_FontItalic_Click(sender As Object, e As EventArgs) Handles btn_FontItalic.Click
        If txt_Document.SelectionFont Is Nothing Then Exit Sub
        If txt_Document.SelectionFont.Italic Then
            txt_Document.SelectionFont = New Font(txt_Document.SelectionFont, txt_Document.SelectionFont.Style And Not (txt_Document.SelectionFont.Style And FontStyle.Italic))
        Else
            txt_Document.SelectionFont = New Font(txt_Document.SelectionFont, txt_Document.SelectionFont.Style Or FontStyle.Italic)
        End If
    End Sub

    Private Sub btn_Underline_Click(sender As Object, e As EventArgs) Handles btn_Underline.Click
        If txt_Document.SelectionFont Is Nothing Then Exit Sub
        If txt_Document.SelectionFont.Underline Then
            txt_Document.SelectionFont = New Font(txt_Document.SelectionFont, txt_Document.SelectionFont.Style And Not (txt_Document.SelectionFont.Style And FontStyle.Underline))
        Else
            txt_Document.SelectionFont = New Font(txt_Document.SelectionFont, txt_Document.SelectionFont.Style Or FontStyle.Underline)
        End If
    End Sub

    Private Sub btn_FontStrike_Click(sender As Object, e As EventArgs) Handles btn_FontStrike.Click
        If txt_Document.SelectionFont Is Nothing Then Exit Sub
        If txt_Document.SelectionFont.Strikeout Then
            txt_Document.SelectionFont = New Font(txt_Document.SelectionFont, txt_Document.SelectionFont.Style And Not (txt_Document.SelectionFont.Style And FontStyle.Strikeout))
        Else
            txt_Document.SelectionFont = New Font(txt_Document.SelectionFont, txt_Document.SelectionFont.Style Or FontStyle.Strikeout)
        End If
    End Sub

    Private Sub btn_TextColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles btn_TextColor.SelectedColorChanged
        If TypeOf sender Is ColorPickerDropDown Then
            ' Colours the selection, or the text typed next at the caret when nothing is selected.
            txt_Document.SelectionColor = DirectCast(sender, ColorPickerDropDown).SelectedColor
        End If
    End Sub

#End Region

    Private Sub btn_Code_Click(sender As Object, e As EventArgs) Handles btn_Code.Click
        Dim sTemp As String = ""

        sTemp = Trim(txt_Document.Text)
        ' Passes the trimmed editor text and group "03", the same cc_gubun the code trees list, to
        ' Jung with the settings, connection and Public_Main.mUsrR; its result is not used here.
        Call DllReflection("cspKicho.dll", "clsKicho").Jung(WSREC, DbConnection, Public_Main.mUsrR, "03", sTemp)
    End Sub

    Private Sub btn_Symptom_Click(sender As Object, e As EventArgs) Handles btn_symptom.Click
        Dim ReturnString As String = ""

        ' Uses group "01" with writer PJINCHAL; a non-blank result fills an empty editor or is
        ' appended after a CRLF.
        ReturnString = DllReflection("cspKicho.dll", "clsKicho").BatchCcAdd(WSREC, DbConnection, "01", Public_Main.mUsrR, Public_Main.PJINCHAL)

        If Trim(ReturnString) <> "" Then
            If Trim(txt_Document.Text) = "" Then
                txt_Document.Text = ReturnString
            Else
                txt_Document.Text = txt_Document.Text & vbNewLine & ReturnString
            End If
        End If

    End Sub
    ''' <summary>
    ''' 경과기록 저장
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click

        ' After mSave, LoadDocument is refreshed with whatever the editor then holds.
        mSave(If(Public_Main.JR, Nothing))
        LoadDocument.Text = txt_Document.Text
        LoadDocument.Rtf = txt_Document.Rtf
    End Sub

    ''' <summary>
    ''' 경과기록 삭제
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        mDelete(If(Public_Main.JR, Nothing))
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click


        ' Unlike Environment_Setting, the date resets to today; the editor is emptied with Tag 0
        ' and the grid is reloaded with the saup filter.
        dt_Ymd.Value = Date.Now()
        dt_Time.Value = Date.Now()
        txt_Document.Text = ""
        txt_Document.Rtf = ""
        txt_Document.Tag = 0

        ElapsedRecord(Public_Main.JR.Saup, Public_Main.JR.Weibgu, Public_Main.JR.Chart, Public_Main.JR.Yuhyung, Public_Main.JR.Jinchal, Public_Main.JR.Ymd)

    End Sub

    Private Sub chkAll_CheckValueChanged(sender As Object, e As EventArgs) Handles chkAll.CheckValueChanged
        Dim AllView As Boolean = False
        ' Checking reloads entries from every saup; unchecking returns to the current saup only.
        If chkAll.Checked = True Then
            AllView = True
        End If
        ElapsedRecord(Public_Main.JR.Saup, Public_Main.JR.Weibgu, Public_Main.JR.Chart, Public_Main.JR.Yuhyung, Public_Main.JR.Jinchal, Public_Main.JR.Ymd, AllView)
    End Sub

    Private Sub mnuCancel_Click(sender As Object, e As EventArgs) Handles mnuCancel.Click
        ' The menu items send shortcut keystrokes through AutoIt instead of calling editor
        ' methods, so each acts on whichever control has focus.
        AutoIt.AutoItX.Send("^{Z}", 0)
    End Sub

    Private Sub mnuCopy_Click(sender As Object, e As EventArgs) Handles mnuCopy.Click
        AutoIt.AutoItX.Send("^{C}", 0)
    End Sub

    Private Sub mnuCut_Click(sender As Object, e As EventArgs) Handles mnuCut.Click
        AutoIt.AutoItX.Send("^{X}", 0)
    End Sub

    Private Sub mnuPaste_Click(sender As Object, e As EventArgs) Handles mnuPaste.Click
        AutoIt.AutoItX.Send("^{V}", 0)
    End Sub

    Private Sub mnuDel_Click(sender As Object, e As EventArgs) Handles mnuDel.Click
        AutoIt.AutoItX.Send("{Del}", 0)
    End Sub
End Class
