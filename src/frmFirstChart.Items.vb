' Handlers and helpers for the first-visit chart form's per-section phrase tools and section
' layout. 약속등록 and 약속조회 both act on the section selected in Code: the first saves the section's
' trimmed text, and the second fills sprJo from the cc table and shows pnlSearch. 항목불러오기 reads a
' per-code setting through HMUseListStr and removes the panel and splitter of every section not
' listed. Section titles in 항목이름불러오기 and in the search panel heading come from the same
' BaseListR.초진차트H(ChartRecord.Jinchal) record. 삭제 deletes the record whose id is kept in its Tag
' and reloads the history.
Imports DevComponents
Imports cspModCommon.modCommon
Imports cspControls.cControl
Imports cspModels.clsModels
Imports cspModels.clsModels.EntitiesDB

Imports Chart = FarPoint.Win.Chart

Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Partial Public Class frmFirstChart
    Inherits System.Windows.Forms.Form

    '해당 약속삭제
    Private Sub 삭제_Click(sender As Object, e As EventArgs) Handles 삭제.Click
        ' Val reads the leading number of the Tag text, so text with no leading digits gives id 0;
        ' the history list is reloaded only when DeleteRoute returns True.
        If DeleteRoute(CInt(Val(삭제.Tag))) = True Then
            HistoryLoad()
        End If
    End Sub

    ''' <summary>Keeps the text of the section the menu was opened on as a phrase of that section's kind.</summary>
    Private Sub 약속등록_Click(sender As Object, e As EventArgs) Handles 약속등록.Click
        ' Nothing is saved when no section is selected or the section text is blank after
        ' trimming.
        If Code = "" OrElse Trim(CodeText) = "" Then Exit Sub
        ' Loads clsKicho from cspKicho.dll at run time and passes it the connection, the user
        ' record, the section code and the trimmed text.
        DllReflection("cspKicho.dll", "clsKicho").Jung(WSREC, DbConnection, mUsrR, Code, Trim(CodeText))
    End Sub

    Private Sub 약속조회ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 약속조회ToolStripMenuItem.Click
        ' Reparenting to the form lets the panel sit at a fixed form position above every other
        ' control, whichever container held it before.
        pnlSearch.Parent = Me
        pnlSearch.Location = New Point(50, 200)
        pnlSearch.BringToFront()

        Dim BL = BaseListR.초진차트H(ChartRecord.Jinchal)
        ' Each known section code takes its heading from the matching chart header field; any
        ' other code leaves the previous heading in place.
        Select Case Code
            Case "02"
                pnlJoTitle.Text = BL.CC & " 약속 코드 조회"
            Case "10"
                pnlJoTitle.Text = BL.PI & " 약속 코드 조회"
            Case "11"
                pnlJoTitle.Text = BL.PHx & " 약속 코드 조회"
            Case "12"
                pnlJoTitle.Text = BL.SHx & " 약속 코드 조회"
            Case "13"
                pnlJoTitle.Text = BL.FHx & " 약속 코드 조회"
            Case "14"
                pnlJoTitle.Text = BL.ROS & " 약속 코드 조회"
            Case "18"
                pnlJoTitle.Text = BL.PLAN & " 약속 코드 조회"
            Case "19"
                pnlJoTitle.Text = BL.Se & " 약속 코드 조회"
            Case "20"
                pnlJoTitle.Text = BL.Lab & " 약속 코드 조회"
            Case "21"
                pnlJoTitle.Text = BL.Diag & " 약속 코드 조회"
        End Select

        Dim vSht = sprJo.Sheets(0)
        ' Data is cleared before the row count drops to 0, so a shorter result never shows rows
        ' left over from an earlier search.
        If vSht.RowCount > 0 Then vSht.ClearRange(0, 0, vSht.RowCount, vSht.ColumnCount, True)
        vSht.RowCount = 0
        vSht = Nothing
        pnlSearch.Visible = True

        ' Backslashes and single quotes in Code are doubled so the value stays inside the SQL
        ' literal; rows come back sorted by cc_code.
        Dim strSQL As String = " SELECT * FROM cc WHERE cc_gubun = '" & Replace(Replace(Code, "\", "\\"), "'", "''") & "' ORDER BY cc_code "
        Dim dt = My_SELECT(DbConnection, strSQL, "")
        If dt.Rows.Count > 0 Then
            Dim tRow As Integer = 0
            ' Column 0 holds cc_gubun, which is the same for every row because of the WHERE
            ' clause, so it is hidden.
            sprJo.Sheets(0).Columns(0).Visible = False
            sprJo.Sheets(0).RowCount = dt.Rows.Count
            For Each row As DataRow In dt.Rows
                With sprJo.Sheets(0)
                    ' Appending "" turns a DBNull field into an empty string before Trim.
                    .Cells(tRow, 0).Value = Trim(row.Item("cc_gubun") & "")
                    .Cells(tRow, 1).Value = Trim(row.Item("cc_code") & "")
                    .Cells(tRow, 2).Value = Trim(row.Item("cc_etc1") & "")
                    .Cells(tRow, 3).Value = Trim(row.Item("cc_myung") & "")
                End With
                tRow += 1
            Next
        End If
        dt.Dispose()
        dt = Nothing
    End Sub

    Private Function 항목불러오기(JCode As String) As String

        ' The setting is a ";"-separated list of section names; when no setting is found the array
        ' is Nothing.
        Dim ResultCode() As String = HMUseListStr(JCode)?.Split(";")

        Dim HangMokCode As String = "C/C P/I P/Hx S/Hx F/Hx ROS PLAN SE LAB DIAG"
        ' With no setting the result is "" and every section panel stays on the form.
        If ResultCode Is Nothing Then
            항목불러오기 = ""
        Else
            ' Each used name is blanked out of the full list, leaving only unused names; for
            ' "C/C;P/I;PLAN" the list becomes " P/Hx S/Hx F/Hx ROS  SE LAB DIAG".
            For i As Integer = 0 To ResultCode.Count - 1
                Select Case ResultCode(i)
                    Case "C/C"
                        HangMokCode = Replace(HangMokCode, "C/C", "")
                    Case "P/I"
                        HangMokCode = Replace(HangMokCode, "P/I", "")
                    Case "P/Hx"
                        HangMokCode = Replace(HangMokCode, "P/Hx", "")
                    Case "S/Hx"
                        HangMokCode = Replace(HangMokCode, "S/Hx", "")
                    Case "F/Hx"
                        HangMokCode = Replace(HangMokCode, "F/Hx", "")
                    Case "ROS"
                        HangMokCode = Replace(HangMokCode, "ROS", "")
                    Case "PLAN"
                        HangMokCode = Replace(HangMokCode, "PLAN", "")
                    Case "SE"
                        HangMokCode = Replace(HangMokCode, "SE", "")
                    Case "LAB"
                        HangMokCode = Replace(HangMokCode, "LAB", "")
                    Case "DIAG"
                        HangMokCode = Replace(HangMokCode, "DIAG", "")
                End Select
            Next

            Dim list As List(Of String) = HangMokCode.Split(" ").ToList()

            ' Empty tokens left by the blanked names match no case; each remaining name removes
            ' its panel and its splitter from pnlLeft.
            For i As Integer = 0 To list.Count - 1
                Select Case list(i)
                    Case "C/C"
                        pnlLeft.Controls.Remove(pnlCC)
                        pnlLeft.Controls.Remove(SplitterCC)
                    Case "P/I"
                        pnlLeft.Controls.Remove(pnlPI)
                        pnlLeft.Controls.Remove(SplitterPI)
                    Case "P/Hx"
                        pnlLeft.Controls.Remove(pnlPHX)
                        pnlLeft.Controls.Remove(SplitterPHX)
                    Case "S/Hx"
                        pnlLeft.Controls.Remove(pnlSHX)
                        pnlLeft.Controls.Remove(SplitterSHX)
                    Case "F/Hx"
                        pnlLeft.Controls.Remove(pnlFHX)
                        pnlLeft.Controls.Remove(SplitterFHX)
                    Case "ROS"
                        pnlLeft.Controls.Remove(pnlROS)
                        pnlLeft.Controls.Remove(SplitterROS)
                    Case "PLAN"
                        pnlLeft.Controls.Remove(pnlPLAN)
                        pnlLeft.Controls.Remove(SplitterPLAN)
                    Case "SE"
                        pnlLeft.Controls.Remove(pnlSE)
                        pnlLeft.Controls.Remove(SplitterSE)
                    Case "LAB"
                        pnlLeft.Controls.Remove(pnlLAB)
                        pnlLeft.Controls.Remove(SplitterLAB)
                    Case "DIAG"
                        pnlLeft.Controls.Remove(pnlDIAG)
                        pnlLeft.Controls.Remove(SplitterDIAG)
                End Select
            Next
            ' Returns the used names joined by spaces with a trailing space, for example "C/C P/I
            ' PLAN ", including any names no case recognised.
            Dim strHMUseList As String = ""
            For i As Integer = 0 To ResultCode.Count - 1
                strHMUseList = strHMUseList & ResultCode(i) & " "
            Next

            항목불러오기 = strHMUseList

        End If


    End Function

    ''' <summary>
    ''' 초진 항목 체크
    ''' </summary>
    Private Function HMUseListStr(JCode As String) As String
        Dim strSql As String
        Dim result As String

        ' Looks up the section list stored for this code under the 초진차트사용항목 group.
        strSql = " SELECT bl_myung FROM baselist WHERE bl_gubun = '초진차트사용항목' AND bl_code = @Jcode "
        result = DpQueryFirst(Of String)(DbConnection, strSql, New With {.JCode = JCode}, "cs2002")

        ' Falls back to the '00' row when the code has none; the result can still be Nothing if
        ' that row is also missing.
        If result Is Nothing Then
            strSql = " SELECT bl_myung FROM baselist WHERE bl_gubun = '초진차트사용항목' AND bl_code = '00' "
            result = DpQueryFirst(Of String)(DbConnection, strSql, Nothing, "cs2002")
        End If

        Return result
    End Function

    ''' <summary>
    ''' 초진 차트 항목
    ''' </summary>
    Private Sub 항목이름불러오기()
        ' The same header record also supplies the search panel heading in 약속조회, so both show the
        ' same section names.
        Dim FirstChartH = BaseListR.초진차트H(ChartRecord.Jinchal)

        pnlCCTitle.Text = FirstChartH.CC
        pnlPITitle.Text = FirstChartH.PI
        pnlPHXTitle.Text = FirstChartH.PHx
        pnlSHXTitle.Text = FirstChartH.SHx
        pnlFHXTitle.Text = FirstChartH.FHx
        pnlROSTitle.Text = FirstChartH.ROS
        pnlPLANTitle.Text = FirstChartH.PLAN
        pnlSETitle.Text = FirstChartH.Se
        pnlLABTitle.Text = FirstChartH.Lab
        pnlDIAGTitle.Text = FirstChartH.Diag

    End Sub
End Class
