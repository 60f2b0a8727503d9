''' <summary>
''' Lists codes from the yj/hyj table in a 20-column SuperGrid and narrows them with category
''' combos, a Hangul-initial tab strip, a text search and check boxes. Users can also attach a row
''' colour to a code. Every filter change ends in YsSeek, which builds a MySQL query against the
''' table set chosen by TABLE_NAME (plain or h-prefixed, following Public_Main.HANBANG), reads 100
''' rows at a time, and appends them; the Scroll handler requests the next page. The FormLoad flag
''' stops the change handlers from searching while the Load handler, Tab_Click and com_Hcode_Enter
''' set controls in code. Double-clicking a row passes code, 전산코드, 예 and 명칭 to Public_Main, while
''' the colour pickers and menu buttons write to yscolor/hyscolor and ysquery/hysquery.
''' </summary>
Public Class frmYscode
    ''' <summary>
    ''' Public_Main is declared As Object, so each member used on it (HANBANG, Schedule,
    ''' com_Jinchal, PGName, Weibgu, mUsrR, YakCodeString, Read_YakCode) is bound at run time and a
    ''' misspelling fails only when the line runs. It must be set before the form loads, because the
    ''' Load handler reads Schedule and HANBANG at once.
    ''' </summary>
    Public Public_Main As Object
    ''' <summary>
    ''' In YsSeek, "B", "C" or "D" adds ys_hcode = '07' to whichever query runs, but only while
    ''' HANBANG is False; any other value adds no condition.
    ''' </summary>
    Public bcGubun As String
    Public Weibgu As String = "1"

    ''' <summary>
    ''' Row offset that the Scroll handler passes to YsSeek for the next page; at that point it
    ''' equals the grid's current row count.
    ''' </summary>
    Private PageN As Integer = 0

    ''' <summary>
    ''' These names start empty and are filled by TABLE_NAME, so TABLE_NAME has to run before YsSeek
    ''' or com_Hcode_Enter builds a query, or the FROM clause would name no table.
    ''' </summary>
    Private YSTABLE As String = ""
    Private YJTABLE As String = ""
    Private KTTABLE As String = ""
    Private BRTABLE As String = ""
    Private YSQTABLE As String = ""
    ''' <summary>
    ''' Current Hangul-initial range from Tab_Schar: sChar is the inclusive lower bound and eChar
    ''' the exclusive upper bound on jk_kormyung, and both empty mean no range. The filter handlers
    ''' pass these fields back into YsSeek, so the range stays in force when other filters change.
    ''' </summary>
    Private sChar As String = ""
    Private eChar As String = ""

    ''' <summary>
    ''' While False, the check-box and combo change handlers skip YsSeek, so setting controls in
    ''' code does not start a search; it becomes True at the end of the Load handler and around each
    ''' code-driven change.
    ''' </summary>
    Private FormLoad As Boolean = False
    ''' <summary>
    ''' Set when com_Hcode's list is opened and cleared by the next selection change; only a change
    ''' that follows a drop-down rebuilds com_Mcode.
    ''' </summary>
    Private ComDropCh As Boolean = False

    ''' <summary>
    ''' Escapes a value for use inside a single-quoted SQL literal; Nothing becomes an empty string,
    ''' and any other object is converted with ToString first.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value Is Nothing, "", value.ToString()))
    End Function

    ''' <summary>
    ''' Creates 20 columns named "A" to "T" (ChrW(Asc("A") + I) gives "A" for 0 and "T" for 19),
    ''' then relabels and resizes each one through SetGrid. The blank rows get one cell per column
    ''' so they line up with the rows YsSeek adds later.
    ''' </summary>
    Private Sub PList_GridStyle()
        Dim pGrid As DevComponents.DotNetBar.SuperGrid.GridPanel = sgc_YsList.PrimaryGrid
        pGrid.Rows.Clear()
        pGrid.Columns.Clear()

        For I As Integer = 0 To 19
            Dim pColumn As New DevComponents.DotNetBar.SuperGrid.GridColumn(ChrW(Asc("A") + I).ToString)
            pColumn.Width = 60
            pGrid.Columns.Add(pColumn)
        Next

        With pGrid
            .ColumnHeader.RowHeight = 20
            .RowHeaderWidth = 30
            .DefaultRowHeight = 20
            .SelectionGranularity = DevComponents.DotNetBar.SuperGrid.SelectionGranularity.Row
            .MouseEditMode = DevComponents.DotNetBar.SuperGrid.MouseEditMode.[Default]

            ' The column order here has to match the order in which YsSeek adds cells. For
            ' example, index 13 "수가구분" receives ys_yakgu and index 12 "분류" receives ys_bunryu. The
            ' row handlers also read cells by the texts 코드, 전산코드, 예, 명칭, 항, 목 and 수가구분, so
            ' renaming a label here breaks those lookups.
            cspModCommon.modCommon.SetGrid(pGrid, 0, 80, "코드", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleLeft, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 1, 80, "전산코드", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleLeft, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 2, 150, "명칭", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleLeft, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 3, 30, "항", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 4, 30, "목", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 5, 50, "단가", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 6, 30, "퇴장", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 7, 30, "예", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 8, 30, "급", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 9, 30, "가", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 10, 60, "적용일자", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 11, 60, "중지일자", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 12, 50, "분류", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 13, 50, "수가구분", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 14, 50, "원내", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 15, 50, "향", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 16, 50, "ETC2", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 17, 50, "진료실", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 18, 50, "ETC3", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            cspModCommon.modCommon.SetGrid(pGrid, 19, 50, "ETC4", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            ' Adds 31 placeholder rows (0 To 30), so the grid shows empty lines before the first
            ' search; YsSeek with PageNum 0 clears them.
            For I = 0 To 30
                Dim myRow As New DevComponents.DotNetBar.SuperGrid.GridRow
                For J As Integer = 0 To pGrid.Columns.Count - 1
                    myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                Next
                .Rows.Add(myRow)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Called from outside the form when its tab is shown. It re-syncs chk_wechk with
    ''' Public_Main.Weibgu and the table names with HANBANG, then reloads the first page with the
    ''' current initial range.
    ''' </summary>
    Public Sub Tab_Click()
        If Public_Main.Weibgu = "1" Then
            ' Turning FormLoad off around the assignment stops chk_wechk_CheckValueChanged from
            ' running its own YsSeek before the one below. The Else branch has no such guard, so
            ' unchecking there runs the handler's search when FormLoad is already True.
            FormLoad = False
            chk_wechk.Checked = True
            FormLoad = True
        Else
            chk_wechk.Checked = False
        End If
        TABLE_NAME()
        Call YsSeek(0, sChar, eChar)
    End Sub

    ''' <summary>
    ''' The parameters sChar and eChar hide the fields of the same name, so only the values passed
    ''' in count here. PageNum is the LIMIT offset: 0 clears the grid and starts over, and any other
    ''' value appends to the rows already shown. With com_gubun on "진료" the code first tries the
    ''' codes registered in ysquery for the current 진료실. If that first page comes back empty, it
    ''' falls back to the unrestricted yj query.
    ''' </summary>
    Public Sub YsSeek(Optional ByVal PageNum As Integer = 0, Optional ByVal sChar As String = "", Optional ByVal eChar As String = "")
        Dim pGrid As DevComponents.DotNetBar.SuperGrid.GridPanel = sgc_YsList.PrimaryGrid

        ' The stop date is compared as an eight-digit yyyyMMdd string; for strings of equal width,
        ' that comparison orders the same way as the dates themselves.
        Dim Schedule As String = Format(Public_Main.Schedule, "yyyyMMdd")

        Dim YakSugaTable As New DataTable
        Dim Qry As String
        Dim bJinFIND As Boolean
        Dim YsJinchal As String = ""

        ' Index 0 is "전체" and index 1 is "진료", in the order Environment_Setting adds them.
        If com_gubun.SelectedIndex = 0 Then
            bJinFIND = False
        Else
            bJinFIND = True
        End If

        YsJinchal = Public_Main.com_Jinchal.SelectedValue

        ' Only the first page clears the grid; later pages are appended below the existing rows.
        If PageNum = 0 Then     '  시작
            pGrid.Rows.Clear()
        End If

        ' The 진료실 search inner-joins the ysquery/hysquery list (y) to the code table (j). Only
        ' codes that were added to that list, for example with btn_jJinchal_ys, come back.
        If bJinFIND = True Then
            Qry = ""
            Qry = Qry & vbLf & "SELECT j.ys_code, j.jk_ycode, j.jk_kormyung, j.ys_hcode, j.ys_mcode, j.jk_bodanga, j.jk_tejang, j.ys_yewe, j.jk_bogu, j.jk_bogasan, j.jk_ymd"
            Qry = Qry & vbLf & "     , j.ys_jungji, j.ys_bunryu, j.ys_yakgu, j.ys_wechk, j.ys_etc1, j.ys_etc2, j.ys_jinchal, j.ys_etc3, IFNULL(yc_color, '') AS yc_color "

            If Public_Main.HANBANG = False Then
                Qry = Qry & vbCrLf & " , j.ys_etc4 "
            End If

            Qry = Qry & vbLf & "FROM " & YSQTABLE & " y, " & YJTABLE & " j "
            ' The yc_jinchal condition sits in the ON clause instead of WHERE so that the LEFT
            ' OUTER JOIN keeps codes without a colour row; yc_color is NULL for them, and IFNULL
            ' turns that into ''. In WHERE, the condition would drop every uncoloured code.
            Qry = Qry & vbLf & "      LEFT OUTER JOIN " & IIf(Public_Main.HANBANG = False, "yscolor", "hyscolor") & " ON  ys_code = yc_code  "
            ' The colour row is taken for the current 진료실, or for '00' when none is selected.
            If YsJinchal <> "" Then
                Qry = Qry & vbLf & "  AND yc_jinchal = '" & SqlText(YsJinchal) & "' "
            Else
                Qry = Qry & vbLf & "  AND yc_jinchal = '00' "
            End If
            Qry = Qry & vbLf & "WHERE y.ys_code = j.ys_code "
            ' Keeps codes whose stop date is later than the schedule date, or whose stop date is
            ' empty.
            Qry = Qry & vbLf & "  AND ( j.ys_jungji > '" & Schedule & "' OR j.ys_jungji = '' ) "
            ' Codes whose first three characters are "ZZZ" are never listed.
            Qry = Qry & vbLf & "  AND LEFT(j.ys_code, 3) <> 'ZZZ' "
            If YsJinchal <> "" Then
                Qry = Qry & vbLf & "  AND y.ys_jinchal = '" & SqlText(YsJinchal) & "' "
            End If

            If Public_Main.HANBANG = False Then
                If chk_wechk.CheckState = CheckState.Checked Then
                    ' When chk_wechk is ticked, ys_hcode '03' rows are kept only if ys_wechk is
                    ' '1'; rows with any other ys_hcode pass unchanged.
                    Qry = Qry & vbLf & "  AND (( j.ys_hcode = '03' AND j.ys_wechk = '1' ) OR ys_hcode <> '03' ) "
                End If

                Select Case bcGubun
                    Case "B", "C", "D"
                        Qry = Qry & vbLf & "   AND ys_hcode = '07' "
                    Case Else
                End Select
            End If

            ' 0 searches ys_code, 1 searches jk_ycode and 2 searches jk_kormyung; the Load handler
            ' sets 2. The text is matched anywhere with LIKE '%…%', so with "정" every name
            ' containing 정 matches. A % or _ typed by the user still acts as a wildcard.
            Select Case com_SearchGubun.SelectedIndex
                Case 0
                    If txt_SearchCode.Text <> "" Then
                        Qry = Qry & vbLf & "AND j.ys_code like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txt_SearchCode.Text) & "%'"
                    End If
                Case 1
                    If txt_SearchCode.Text <> "" Then
                        Qry = Qry & vbLf & "AND j.jk_ycode like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txt_SearchCode.Text) & "%'"
                    End If
                Case 2
                    If txt_SearchCode.Text <> "" Then
                        Qry = Qry & vbLf & "AND j.jk_kormyung like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txt_SearchCode.Text) & "%'"
                    End If
            End Select

            ' Example: the tab "가" arrives as sChar "가" and eChar "나", giving jk_kormyung >= '가'
            ' AND < '나'. "하" has no upper bound, so it takes everything from 하 upward. "전" adds no
            ' condition.
            If sChar <> "" Then
                Select Case sChar
                    Case "전"
                    Case "하"
                        Qry = Qry & vbLf & "AND j.jk_kormyung >= '" & SqlText(sChar) & "'"
                    Case Else
                        Qry = Qry & vbLf & "AND j.jk_kormyung >= '" & SqlText(sChar) & "' AND j.jk_kormyung < '" & SqlText(eChar) & "' "
                End Select
            End If

            ' "00" is the "전체" entry that Environment_Setting and com_Hcode_Enter put first; it
            ' means no 항 filter.
            If com_Hcode.SelectedValue <> "00" Then
                Qry = Qry & vbLf & " AND ys_hcode = '" & SqlText(com_Hcode.SelectedValue) & "' "
            End If

            If com_Mcode.SelectedValue <> "00" Then
                Qry = Qry & vbLf & " AND ys_mcode = '" & SqlText(com_Mcode.SelectedValue) & "' "
            End If

            ' The chk_Bigup box overrides com_Gasan and forces jk_bogu '3'. Otherwise the selected
            ' key is used, for example "4" for "100/100", unless the displayed text is "전체".
            If chk_Bigup.CheckState = CheckState.Checked Then
                Qry = Qry & vbLf & " AND jk_bogu= '3'"
            Else
                If Trim(com_Gasan.Text) <> "전체" Then
                    Qry = Qry & vbLf & " AND jk_bogu= '" & SqlText(com_Gasan.SelectedValue) & "'"
                End If
            End If

            ' Within equal jk_bogasan, rows are sorted by name while an initial range is active
            ' and by code otherwise, so pages stay in the order the range filter walks.
            If sChar <> "" Then
                Qry = Qry & vbLf & "ORDER BY j.jk_bogasan ASC, j.jk_kormyung ASC "
            Else
                Qry = Qry & vbLf & "ORDER BY j.jk_bogasan ASC, j.ys_code ASC "
            End If

            ' "LIMIT offset,100": PageNum 0 gives rows 1–100, and PageNum 100 (sent by the Scroll
            ' handler after 100 rows are shown) gives rows 101–200.
            Qry = Qry & vbLf & "LIMIT " & PageNum & ",100"

            YakSugaTable = cspModCommon.modCommon.My_SELECT(cspModCommon.modCommon.DbConnection, Qry, cspModCommon.modCommon.WSREC.DBDir)

            ' On a later page, no rows just means the list is exhausted, so the grid is left as it
            ' is. On the first page, a message is shown and the table is set to Nothing, which
            ' makes the test below run the general query.
            If YakSugaTable.Rows.Count = 0 Then
                If PageNum <> 0 Then Exit Sub
                YakSugaTable = Nothing
                cspModCommon.modCommon.Msg("진료실에 등록된 약수가코드가 존재하지 않습니다.", MessageBoxButtons.OK, 1, "")
            End If

        End If

        ' Runs for "전체", or as the fallback when the 진료실 list had nothing on its first page.
        If bJinFIND = False OrElse YakSugaTable Is Nothing Then
            Qry = ""
            Qry = Qry & vbLf & "SELECT ys_code, jk_ycode, jk_kormyung, ys_hcode, ys_mcode, jk_bodanga, jk_tejang, ys_yewe, jk_bogu, jk_bogasan, jk_ymd"
            Qry = Qry & vbLf & "     , ys_jungji, ys_bunryu, ys_yakgu, ys_wechk, ys_etc1, ys_etc2, ys_jinchal, ys_etc3, IFNULL(yc_color, '') AS yc_color"

            If Public_Main.HANBANG = False Then
                Qry = Qry & vbCrLf & " , ys_etc4"
            End If

            Qry = Qry & vbLf & "FROM " & YJTABLE
            Qry = Qry & vbLf & "      LEFT OUTER JOIN " & IIf(Public_Main.HANBANG = False, "yscolor", "hyscolor") & " on ys_code = yc_code"

            ' Only these host screens take the colour set of the selected 진료실; every other screen
            ' always shows the shared '00' colours.
            Select Case Trim(Public_Main.PGName)
                Case "처방일괄입력", "진료실", "한방진료실"
                    If YsJinchal <> "" Then
                        Qry = Qry & vbLf & "  AND yc_jinchal = '" & SqlText(YsJinchal) & "' "
                    Else
                        Qry = Qry & vbLf & "  AND yc_jinchal = '00' "
                    End If
                Case Else
                    Qry = Qry & vbLf & "  AND  yc_jinchal = '00' "
            End Select
            ' Same stop-date and "ZZZ" rules as the 진료실 query, here on unqualified column names
            ' because only one code table is in FROM.
            Qry = Qry & vbLf & "WHERE  ( ys_jungji > '" & Schedule & "' "
            Qry = Qry & vbLf & "      OR ys_jungji = '' ) "
            Qry = Qry & vbLf & "  AND LEFT(ys_code, 3) <> 'ZZZ' "

            If Public_Main.HANBANG = False Then
                If chk_wechk.CheckState = CheckState.Checked Then
                    Qry = Qry & vbLf & "  AND (( ys_hcode = '03' AND ys_wechk = '1' ) OR ys_hcode <> '03' ) "
                End If

                Select Case bcGubun
                    Case "B", "C", "D"
                        Qry = Qry & vbLf & "   AND ys_hcode = '07' "
                    Case Else
                End Select
            End If

            Select Case com_SearchGubun.SelectedIndex
                Case 0
                    If txt_SearchCode.Text <> "" Then
                        Qry = Qry & vbLf & "AND ys_code like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txt_SearchCode.Text) & "%'"
                    End If

                Case 1
                    If txt_SearchCode.Text <> "" Then
                        Qry = Qry & vbLf & "AND jk_ycode like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txt_SearchCode.Text) & "%'"
                    End If

                Case 2
                    If txt_SearchCode.Text <> "" Then
                        Qry = Qry & vbLf & "AND jk_kormyung like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txt_SearchCode.Text) & "%'"
                    End If
            End Select
            If sChar <> "" Then
                Select Case sChar
                    Case "전"
                    Case "하"
                        Qry = Qry & vbLf & "AND jk_kormyung >= '" & SqlText(sChar) & "'"
                    Case Else
                        Qry = Qry & vbLf & "AND jk_kormyung >= '" & SqlText(sChar) & "' AND jk_kormyung < '" & SqlText(eChar) & "' "
                End Select
            End If

            If com_Hcode.SelectedValue <> "00" Then
                Qry = Qry & vbLf & " AND ys_hcode = '" & SqlText(com_Hcode.SelectedValue) & "' "
            End If

            If com_Mcode.SelectedValue <> "00" Then
                Qry = Qry & vbLf & " AND ys_mcode = '" & SqlText(com_Mcode.SelectedValue) & "' "
            End If

            If chk_Bigup.CheckState = CheckState.Checked Then
                Qry = Qry & vbLf & " AND jk_bogu= '3'"
            Else
                If Trim(com_Gasan.Text) <> "전체" Then
                    Qry = Qry & vbLf & " AND jk_bogu= '" & SqlText(com_Gasan.SelectedValue) & "'"
                End If
            End If

            If sChar <> "" Then
                Qry = Qry & vbLf & "ORDER BY jk_bogasan ASC, jk_kormyung ASC "
            Else
                Qry = Qry & vbLf & "ORDER BY jk_bogasan ASC, ys_code ASC "
            End If

            Qry = Qry & vbLf & "LIMIT " & PageNum & ",100"

            YakSugaTable = cspModCommon.modCommon.My_SELECT(cspModCommon.modCommon.DbConnection, Qry, cspModCommon.modCommon.WSREC.DBDir)

            ' Nothing found leaves the grid cleared on page 0, or untouched on a later page.
            If YakSugaTable.Rows.Count = 0 Then
                YakSugaTable = Nothing
                Exit Sub
            End If
        End If

        If YakSugaTable.Rows.Count > 0 Then
            ' The cells are added in the same order as the 20 columns from PList_GridStyle;
            ' changing this order shifts every later value under the wrong header.
            For I As Integer = 0 To YakSugaTable.Rows.Count - 1
                Dim myRow As New DevComponents.DotNetBar.SuperGrid.GridRow
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("ys_code")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("jk_ycode")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("jk_kormyung")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("ys_hcode")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("ys_mcode")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("jk_bodanga")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("jk_tejang")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("ys_yewe")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("jk_bogu")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("jk_bogasan")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("jk_ymd")))

                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("ys_jungji")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("ys_bunryu")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("ys_yakgu")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("ys_wechk")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("ys_etc1")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("ys_etc2")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("ys_jinchal")))
                myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("ys_etc3")))

                ' The nineteenth field exists only in the non-HANBANG select list. In HANBANG mode
                ' an empty cell keeps the row at 20 cells.
                If Public_Main.HANBANG = False Then
                    myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(YakSugaTable.Rows(I).Item("ys_etc4")))
                Else
                    myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell())
                End If
                pGrid.Rows.Add(myRow)

                ' yc_color holds six hex digits in BBGGRR order; "&H" & "0000FF" converts to 255,
                ' and FromOle(255) gives red. IFNULL in both queries makes this an empty string,
                ' never DBNull, when no colour is stored.
                If YakSugaTable.Rows(I).Item("yc_color") <> "" Then
                    myRow.CellStyles.Default.Background.Color1 = System.Drawing.ColorTranslator.FromOle("&H" & YakSugaTable.Rows(I).Item("yc_color"))   '전체 행의 색을 변경
                End If

                ' ys_hcode '03' rows with ys_wechk '1' (the rows the chk_wechk filter keeps within
                ' 03) get blue text.
                If Trim(YakSugaTable.Rows(I).Item("ys_hcode") & "") = "03" And Trim(YakSugaTable.Rows(I).Item("ys_wechk") & "") = "1" Then
                    myRow.CellStyles.Default.TextColor = Color.Blue
                End If
                ''  약제 입원이면서 동시에 퇴장약이면 
                If (Trim(YakSugaTable.Rows(I).Item("ys_hcode") & "") = "03" Or Trim(YakSugaTable.Rows(I).Item("ys_hcode") & "") = "04") And cspModCommon.modCommon.myVal(Trim(YakSugaTable.Rows(I).Item("jk_tejang") & "")) > 0 And Trim(YakSugaTable.Rows(I).Item("ys_yakgu") & "") = "3" Then
                    myRow.CellStyles.Default.Background.Color1 = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)   '전체 행의 색을 변경
                End If
            Next
        Else
            For I As Integer = 0 To 30
                Dim myRow As New DevComponents.DotNetBar.SuperGrid.GridRow
                For J As Integer = 0 To pGrid.Columns.Count - 1
                    myRow.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                Next
                pGrid.Rows.Add(myRow)
            Next
        End If
        YakSugaTable = Nothing
    End Sub

    ''' <summary>
    ''' Fills the combos with fixed key/value dictionaries. Keys are what YsSeek compares or writes
    ''' into SQL, and values are what the user sees.
    ''' </summary>
    Public Sub Environment_Setting()
        Dim Dic1 As New Dictionary(Of String, String)
        Dic1.Add("0", "전체")
        Dic1.Add("1", "진료")
        com_gubun.DataSource = New BindingSource(Dic1, Nothing)
        com_gubun.DisplayMember = "Value"
        com_gubun.ValueMember = "Key"
        ' When WSREC.Jinsk is True, the form opens on "진료", so the first search uses the 진료실 list.
        If cspModCommon.modCommon.WSREC.Jinsk = True Then
            com_gubun.SelectedValue = "1"
        End If

        ' Until com_Hcode_Enter runs, 항 offers only "00"/"전체", and 목 stays at that single entry
        ' until a 항 is picked from the drop-down.
        Dim Dic As New Dictionary(Of String, String)
        Dic.Add("00", "전체")
        With com_Hcode
            .DataSource = New BindingSource(Dic, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
        End With

        com_Mcode.Items.Clear()
        Dim DicM As New Dictionary(Of String, String)
        DicM.Add("00", "전체")
        With com_Mcode
            .DataSource = New BindingSource(DicM, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
        End With

        ' Keys are the jk_bogu values that YsSeek filters on; "0"/"전체" is caught by its text and
        ' adds no filter.
        com_Gasan.Items.Clear()
        Dim DicB As New Dictionary(Of String, String)
        With com_Gasan
            DicB.Add("0", "전체")
            DicB.Add("1", "보험100%")
            DicB.Add("3", "비급여")
            DicB.Add("4", "100/100")
            DicB.Add("5", "삭제")
            DicB.Add("6", "공상제외")
            .DataSource = New BindingSource(DicB, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
        End With
    End Sub

    ''' <summary>
    ''' Picks the plain or the h-prefixed table set from Public_Main.HANBANG; the colour tables
    ''' yscolor/hyscolor are chosen inline where they are used instead.
    ''' </summary>
    Private Sub TABLE_NAME()
        If Public_Main.HANBANG = False Then
            YSTABLE = "ys"          '   기본
            YJTABLE = "yj"
            KTTABLE = "kt"
            BRTABLE = "br"
            YSQTABLE = "ysquery"
        Else
            YSTABLE = "hys"         '  한방
            YJTABLE = "hyj"
            KTTABLE = "hkt"
            BRTABLE = "hbr"
            YSQTABLE = "hysquery"
        End If
    End Sub
    ''' <summary>
    ''' Order matters: table names first, then combo sources, then grid columns, then the check-box
    ''' state while FormLoad is still False, so none of these assignments triggers a search. No
    ''' YsSeek runs here; the first list comes from Tab_Click or from a filter change.
    ''' </summary>
    Private Sub frmYscode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Schedule As String = Format(Public_Main.Schedule, "yyyyMMdd")

        Call TABLE_NAME()

        Call Environment_Setting()

        Call PList_GridStyle()

        ' chk_wechk starts ticked only when WSREC.Setup94 is "Y" (in any case) and
        ' Public_Main.Weibgu is "1".
        If UCase(Trim(cspModCommon.modCommon.WSREC.Setup94)) = "Y" And Trim(Public_Main.Weibgu) = "1" Then
            chk_wechk.Checked = True
        Else
            chk_wechk.Checked = False
        End If

        com_SearchGubun.SelectedIndex = 2

        Call cspModCommon.modCommon.TxtSelectALL(txt_SearchCode)
        FormLoad = True
    End Sub

    ''' <summary>
    ''' Converts the clicked initial tab into a [sChar, eChar) range on Korean names, stores it in
    ''' the fields so later filter changes keep it, and reloads from page 0. "전" clears the range,
    ''' and "하" has no upper bound.
    ''' </summary>
    Private Sub SuperTabStrip1_ItemClick(sender As Object, e As EventArgs) Handles Tab_Schar.ItemClick
        sChar = Trim(Tab_Schar.SelectedTab.Text)

        Select Case Trim(sChar)
            Case "전"
                sChar = ""
                eChar = ""
            Case "가"
                sChar = "가"
                eChar = "나"
            Case "나"
                sChar = "나"
                eChar = "다"
            Case "다"
                sChar = "다"
                eChar = "라"
            Case "라"
                sChar = "라"
                eChar = "마"
            Case "마"
                sChar = "마"
                eChar = "바"
            Case "바"
                sChar = "바"
                eChar = "사"
            Case "사"
                sChar = "사"
                eChar = "아"
            Case "아"
                sChar = "아"
                eChar = "자"
            Case "자"
                sChar = "자"
                eChar = "차"
            Case "차"
                sChar = "차"
                eChar = "카"
            Case "카"
                sChar = "카"
                eChar = "타"
            Case "타"
                sChar = "타"
                eChar = "파"
            Case "파"
                sChar = "파"
                eChar = "하"
            Case "하"
                sChar = "하"
                eChar = ""
        End Select

        Call YsSeek(0, sChar, eChar)
    End Sub

    ''' <summary>
    ''' On a right-click, the previous context menu is detached first, so screens other than those
    ''' named below get no menu. 병동등록 gets pop_bColor; screens whose name ends in 진료실 or 수납등록 get
    ''' pop_jColor.
    ''' </summary>
    Private Sub sgc_YsList_RowClick(sender As Object, e As DevComponents.DotNetBar.SuperGrid.GridRowClickEventArgs) Handles sgc_YsList.RowClick
        Dim pGrid As DevComponents.DotNetBar.SuperGrid.GridPanel = sgc_YsList.PrimaryGrid

        Dim PGName As String = Public_Main.PGNAME

        If pGrid.Rows.Count > 0 Then
            If e.MouseEventArgs.Button = Windows.Forms.MouseButtons.Right Then
                pop_menu.SetContextMenuEx(sgc_YsList, Nothing)
                ' Strings.Right checks the ending: "한방진료실" qualifies because its last three
                ' characters are 진료실.
                If PGName = "병동등록" Or Strings.Right(PGName, 3) = "진료실" Or Strings.Right(PGName, 4) = "수납등록" Then
                    ' In HANBANG mode the two 약 information buttons are hidden; nothing in this
                    ' handler makes them visible again.
                    If Public_Main.Hanbang = True Then
                        btn_bPInformation.Visible = False
                        btn_jPInformation.Visible = False
                    End If
                    pop_menu.SetContextMenuEx(sgc_YsList, IIf(PGName = "병동등록", pop_bColor, pop_jColor))
                End If
            End If
        End If
    End Sub

    Private Sub sgc_YsList_RowDoubleClick(sender As Object, e As DevComponents.DotNetBar.SuperGrid.GridRowDoubleClickEventArgs) Handles sgc_YsList.RowDoubleClick
        Dim myRow As DevComponents.DotNetBar.SuperGrid.GridRow = CType(sgc_YsList.PrimaryGrid.ActiveRow, DevComponents.DotNetBar.SuperGrid.GridRow)
        ' Sends a tab-separated "코드, 전산코드, 예, 명칭" string, in that order, and then asks the host to
        ' read it; the host parses this order.
        Public_Main.YakCodeString = myRow.Cells("코드").Value & vbTab &
                                    myRow.Cells("전산코드").Value & vbTab &
                                    myRow.Cells("예").Value & vbTab &
                                    myRow.Cells("명칭").Value

        Public_Main.Read_YakCode()
    End Sub

    Private Sub sgc_YsList_RowValidating(sender As Object, e As DevComponents.DotNetBar.SuperGrid.GridRowValidatingEventArgs) Handles sgc_YsList.RowValidating

    End Sub

    ''' <summary>
    ''' Infinite scrolling: when a vertical scroll ends with the last grid row on screen, the next
    ''' 100 rows are requested from offset Rows.Count.
    ''' </summary>
    Private Sub sgc_YsList_Scroll(sender As Object, e As DevComponents.DotNetBar.SuperGrid.GridScrollEventArgs) Handles sgc_YsList.Scroll
        Dim Schedule As String = Format(Public_Main.Schedule, "yyyyMMdd")
        Dim pGrid As DevComponents.DotNetBar.SuperGrid.GridPanel = sgc_YsList.PrimaryGrid

        If e.ScrollEventArgs.ScrollOrientation = Windows.Forms.ScrollOrientation.VerticalScroll Then
            If e.ScrollEventArgs.Type = Windows.Forms.ScrollEventType.EndScroll Then
                ' Example: with 100 rows shown, PageN is first 99, the last row index. If row 99
                ' is the last one on screen, PageN becomes 100 and YsSeek runs LIMIT 100,100.
                PageN = pGrid.Rows.Count - 1
                If pGrid.LastOnScreenRowIndex = PageN Then
                    PageN = pGrid.Rows.Count
                    Call YsSeek(PageN, sChar, eChar)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Handles both chk_wechk and chk_Bigup; each tick reloads from page 0 with the current initial
    ''' range.
    ''' </summary>
    Private Sub chk_wechk_CheckValueChanged(sender As Object, e As EventArgs) Handles chk_wechk.CheckValueChanged, chk_Bigup.CheckValueChanged
        If FormLoad = True Then
            Call YsSeek(0, sChar, eChar)
        End If
    End Sub

    ''' <summary>
    ''' Marks that the user opened the list, so the next SelectedValueChanged is treated as a user
    ''' choice.
    ''' </summary>
    Private Sub com_Hcode_DropDown(sender As Object, e As EventArgs) Handles com_Hcode.DropDown
        ComDropCh = True
    End Sub

    ''' <summary>
    ''' A change only rebuilds 목 and searches when it follows a drop-down; changes made in code,
    ''' such as the restore in com_Hcode_Enter, are ignored. ComDropCh is cleared first, so only one
    ''' change is handled per drop-down.
    ''' </summary>
    Private Sub com_Hcode_SelectedValueChanged(sender As Object, e As EventArgs) Handles com_Hcode.SelectedValueChanged
        If FormLoad = True Then
            Dim KtData As New DataTable
            Dim Qur As String
            Dim Schedule As String = Format(Public_Main.Schedule, "yyyyMMdd")
            If ComDropCh = True Then
                Dim Dic As New Dictionary(Of String, String)
                ComDropCh = False
                ' For "00" the table KtData is still new and empty, so 목 is reset to "전체" alone
                ' before the search.
                If com_Hcode.SelectedValue = "00" Then
                    Dic.Add("00", "전체")
                    For I As Integer = 0 To KtData.Rows.Count - 1
                        Dic.Add(KtData.Rows(I).Item("mcode"), KtData.Rows(I).Item("kt_myung"))
                    Next
                    With com_Mcode
                        .DataSource = New BindingSource(Dic, Nothing)
                        .DisplayMember = "Value"
                        .ValueMember = "Key"
                    End With
                    Call YsSeek(0, sChar, eChar)
                    Exit Sub
                End If
                Qur = ""
                ' kt_code packs 항 in characters 1–2 and 목 in characters 3–4: "0302" yields mcode
                ' "02" under hcode "03". Rows ending in "00" are the 항 headings themselves and are
                ' left out.
                Qur = Qur & vbLf & "SELECT MID(kt_code, 3, 2) AS mcode, kt_myung"
                Qur = Qur & vbLf & "FROM " & KTTABLE & " "
                Qur = Qur & vbLf & "WHERE LEFT(kt_code, 2) = '" & SqlText(com_Hcode.SelectedValue) & "'"
                Qur = Qur & vbLf & "  AND MID(kt_code, 3, 2) <> '00' "
                Qur = Qur & vbLf & "ORDER BY mcode ASC "
                KtData = cspModCommon.modCommon.My_SELECT(cspModCommon.modCommon.DbConnection, Qur, cspModCommon.modCommon.WSREC.DBDir)

                ' If the 항 has no 목 rows, com_Mcode keeps the entries it already had.
                If KtData.Rows.Count > 0 Then
                    Dic.Add("00", "전체")
                    For I As Integer = 0 To KtData.Rows.Count - 1
                        Dic.Add(KtData.Rows(I).Item("mcode"), KtData.Rows(I).Item("kt_myung"))
                    Next
                    With com_Mcode
                        .DataSource = New BindingSource(Dic, Nothing)
                        .DisplayMember = "Value"
                        .ValueMember = "Key"
                    End With
                End If
                KtData = Nothing
                Call YsSeek(0, sChar, eChar)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Like the other filter combos below, this only searches once FormLoad is True, so binding the
    ''' data source in Environment_Setting does not start a query.
    ''' </summary>
    Private Sub com_gubun_SelectedValueChanged(sender As Object, e As EventArgs) Handles com_gubun.SelectedValueChanged
        If FormLoad = True Then
            Call YsSeek(0, sChar, eChar)
        End If
    End Sub

    Private Sub com_Mcode_SelectedValueChanged(sender As Object, e As EventArgs) Handles com_Mcode.SelectedValueChanged
        If FormLoad = True Then
            Call YsSeek(0, sChar, eChar)
        End If
    End Sub

    Private Sub com_Gasan_SelectedValueChanged(sender As Object, e As EventArgs) Handles com_Gasan.SelectedValueChanged
        If FormLoad = True Then
            Call YsSeek(0, sChar, eChar)
        End If
    End Sub

    ''' <summary>
    ''' A "코드" search switches the IME to Latin input; name searches switch it to Hangul.
    ''' </summary>
    Private Sub txt_SearchCode_GotFocus(sender As Object, e As EventArgs) Handles txt_SearchCode.GotFocus
        If com_SearchGubun.Text = "코드" Then
            txt_SearchCode.ImeMode = Windows.Forms.ImeMode.Alpha
        Else
            txt_SearchCode.ImeMode = Windows.Forms.ImeMode.Hangul
        End If
    End Sub

    ''' <summary>
    ''' Only Enter starts a search; the query reads txt_SearchCode and com_SearchGubun itself.
    ''' </summary>
    Private Sub txt_searchcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_SearchCode.KeyDown
        Dim Schedule As String = Format(Public_Main.Schedule, "yyyyMMdd")
        Dim strGubun As String = com_SearchGubun.SelectedValue
        Dim StrText As String = txt_SearchCode.Text

        If e.KeyCode = Keys.Enter Then
            Call YsSeek(0, sChar, eChar)
        End If
    End Sub

    ''' <summary>
    ''' Clears the search text so a term typed for one field is not reused against another.
    ''' </summary>
    Private Sub com_searchgubun_SelectedValueChanged(sender As Object, e As EventArgs) Handles com_SearchGubun.SelectedValueChanged
        txt_SearchCode.Text = ""
    End Sub

    Private Sub btn_pInformation_Click(sender As Object, e As EventArgs) Handles btn_bPInformation.Click
    End Sub

    ''' <summary>
    ''' Saves or removes the selected row's colour for "00" when com_gubun is on "전체", or for the
    ''' current 진료실 when it is on "진료", then reloads page 0.
    ''' </summary>
    Private Sub ColorPickerDropDown1_SelectedColorChanged(sender As Object, e As EventArgs) Handles ColorPickerDropDown1.SelectedColorChanged
        Dim myRow As DevComponents.DotNetBar.SuperGrid.GridRow = CType(sgc_YsList.PrimaryGrid.ActiveRow, DevComponents.DotNetBar.SuperGrid.GridRow)
        ' The colour is kept as six hex digits of its OLE value (BBGGRR), as the readers' FromOle take it; black is
        ' "000000".
        Dim ysColor As String = Hex(ColorTranslator.ToOle(ColorPickerDropDown1.SelectedColor)).PadLeft(6, "0"c)
        Dim YsJin As String = ""
        Dim ysCode As String = myRow.Cells("코드").Value
        Dim Schedule As String = Format(Public_Main.Schedule, "yyyyMMdd")

        Dim Qur As String
        Dim TableName As String

        ' Only users whose mUsrR.aInsert is "1" may change colours; everyone else gets a message
        ' and nothing is written.
        If Trim(Public_Main.mUsrR.aInsert) <> "1" Then
            cspModCommon.modCommon.Msg(Public_Main.mUsrR.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If com_gubun.SelectedIndex = 0 Then
            YsJin = "00"
        Else
            YsJin = Public_Main.com_Jinchal.SelectedValue
        End If

        If Public_Main.HANBANG = False Then
            TableName = "yscolor"
        Else
            TableName = "hyscolor"
        End If
        If Trim(ysCode) <> "" Then
            ' Picking black gives ToOle 0, which Hex turns into "0" and the padding into "000000";
            ' black is therefore taken to mean "remove the colour", and the row is deleted.
            If ysColor = "000000" Then
                Qur = ""
                Qur = Qur & vbCrLf & "DELETE FROM  " & TableName
                Qur = Qur & vbCrLf & "WHERE yc_jinchal = '" & SqlText(YsJin) & "'"
                Qur = Qur & vbCrLf & "  AND yc_code = '" & SqlText(ysCode) & "'"
                cspModCommon.modCommon.My_EXECUTE(cspModCommon.modCommon.DbConnection, Qur, cspModCommon.modCommon.WSREC.DBDir)
            Else
                Qur = ""
                ' REPLACE INTO inserts the row, or, if it collides on a unique key, deletes the
                ' old row and inserts this one.
                Qur = Qur & vbCrLf & "REPLACE INTO   " & TableName
                Qur = Qur & vbCrLf & "( yc_jinchal, yc_code, yc_color ) "
                Qur = Qur & vbCrLf & " VALUES ( "
                Qur = Qur & vbCrLf & "'" & SqlText(YsJin) & "', '" & SqlText(ysCode) & "',  '" & ysColor & "' ) "
                cspModCommon.modCommon.My_EXECUTE(cspModCommon.modCommon.DbConnection, Qur, cspModCommon.modCommon.WSREC.DBDir)
            End If
        End If

        ' This reload passes empty bounds, so it ignores the initial range for this call; the
        ' sChar and eChar fields keep their values for later searches.
        Call YsSeek(0, "", "")
    End Sub

    ''' <summary>
    ''' Adds the selected code to the current 진료실's ysquery/hysquery list, which the "진료" search in
    ''' YsSeek joins on. It acts only while com_gubun is on "전체", since under "진료" every listed code
    ''' is already in that list.
    ''' </summary>
    Private Sub btn_jJinchal_ys_Click(sender As Object, e As EventArgs) Handles btn_jJinchal_ys.Click
        Dim myRow As DevComponents.DotNetBar.SuperGrid.GridRow = CType(sgc_YsList.PrimaryGrid.ActiveRow, DevComponents.DotNetBar.SuperGrid.GridRow)
        Dim YsData As New DataTable
        Dim Qur As String
        Dim YsJin As String = ""
        Dim ysYcode As String = ""
        Dim ysName As String = ""
        Dim HMCode As String = ""
        Dim TableName As String = IIf(Public_Main.Hanbang = True, "hysquery", "ysquery")

        If com_gubun.SelectedIndex = 0 Then
            YsJin = Public_Main.com_Jinchal.SelectedValue

            ysYcode = myRow.Cells("코드").Value
            ysName = myRow.Cells("명칭").Value
            ' The 항 and 목 cells are joined: "03" and "02" give "0302", the same layout as kt_code.
            HMCode = myRow.Cells("항").Value & myRow.Cells("목").Value

            If Trim(YsJin) = "" Or Trim(ysYcode) = "" Then
                Exit Sub
            End If

            Qur = " SELECT * FROM " & TableName
            Qur = Qur & " WHERE ys_code = '" & SqlText(ysYcode) & "' "
            Qur = Qur & "  AND ys_jinchal = '" & SqlText(YsJin) & "' "
            YsData = cspModCommon.modCommon.My_SELECT(cspModCommon.modCommon.DbConnection, Qur, cspModCommon.modCommon.WSREC.DBDir)

            ' The code is written only when no row exists for this code and 진료실; otherwise the
            ' user is told it is already registered.
            If YsData.Rows.Count = 0 Then
                Qur = " REPLACE INTO " & TableName
                Qur = Qur & " ( ys_jinchal, ys_code, ys_myung, ys_hmcode ) "
                Qur = Qur & " VALUES ( "
                Qur = Qur & "  '" & SqlText(YsJin) & "', '" & SqlText(ysYcode) & "', '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(ysName) & "','" & SqlText(HMCode) & "' ) "

                cspModCommon.modCommon.My_EXECUTE(cspModCommon.modCommon.DbConnection, Qur, cspModCommon.modCommon.WSREC.DBDir)
            Else
                cspModCommon.modCommon.Msg("이미 등록된 코드입니다.!!!", MessageBoxButtons.OK, 1, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like the ColorPickerDropDown1 handler but always uses the current 진료실, and paints the
    ''' row directly instead of reloading. Black deletes the stored colour, but the row keeps its
    ''' old background until the next search.
    ''' </summary>
    Private Sub ColorPickerDropDown3_SelectedColorChanged(sender As Object, e As EventArgs) Handles ColorPickerDropDown3.SelectedColorChanged
        Dim myRow As DevComponents.DotNetBar.SuperGrid.GridRow = CType(sgc_YsList.PrimaryGrid.ActiveRow, DevComponents.DotNetBar.SuperGrid.GridRow)
        Dim ysCode As String = myRow.Cells("코드").Value
        Dim ysColor As String = Hex(ColorTranslator.ToOle(ColorPickerDropDown3.SelectedColor)).PadLeft(6, "0"c)
        Dim YsJin As String = Public_Main.com_Jinchal.SelectedValue
        Dim Qur As String
        Dim tableName As String
        If Trim(Public_Main.mUsrR.aInsert) <> "1" Then
            cspModCommon.modCommon.Msg(Public_Main.mUsrR.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        If Public_Main.HANBANG = False Then
            tableName = "yscolor"
        Else
            tableName = "hyscolor"
        End If

        If Trim(ysCode) <> "" Then
            If ysColor = "000000" Then
                Qur = ""
                Qur = Qur & vbCrLf & "DELETE FROM  " & tableName
                Qur = Qur & vbCrLf & "WHERE yc_jinchal = '" & SqlText(YsJin) & "'"
                Qur = Qur & vbCrLf & "  AND yc_code = '" & SqlText(ysCode) & "'"
                cspModCommon.modCommon.My_EXECUTE(cspModCommon.modCommon.DbConnection, Qur, cspModCommon.modCommon.WSREC.DBDir)
            Else
                Qur = ""
                Qur = Qur & vbCrLf & "REPLACE INTO  " & tableName
                Qur = Qur & vbCrLf & "( yc_jinchal, yc_code, yc_color ) "
                Qur = Qur & vbCrLf & " VALUES ( "
                Qur = Qur & vbCrLf & "'" & SqlText(YsJin) & "', '" & SqlText(ysCode) & "',  '" & ysColor & "' ) "
                cspModCommon.modCommon.My_EXECUTE(cspModCommon.modCommon.DbConnection, Qur, cspModCommon.modCommon.WSREC.DBDir)
                myRow.CellStyles.Default.Background.Color1 = ColorPickerDropDown3.SelectedColor      '전체 행의 색을 변경
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the shared colour under 진료실 '00', which YsSeek shows on every screen outside the 진료실
    ''' group and when no 진료실 is selected.
    ''' </summary>
    Private Sub ColorPickerDropDown2_SelectedColorChanged(sender As Object, e As EventArgs) Handles ColorPickerDropDown2.SelectedColorChanged
        Dim myRow As DevComponents.DotNetBar.SuperGrid.GridRow = CType(sgc_YsList.PrimaryGrid.ActiveRow, DevComponents.DotNetBar.SuperGrid.GridRow)
        Dim ysCode As String = myRow.Cells("코드").Value
        Dim ysColor As String = Hex(ColorTranslator.ToOle(ColorPickerDropDown2.SelectedColor)).PadLeft(6, "0"c)
        Dim Qur As String
        If Trim(Public_Main.mUsrR.aInsert) <> "1" Then
            cspModCommon.modCommon.Msg(Public_Main.mUsrR.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        Dim TableName As String

        If Public_Main.HANBANG = False Then
            TableName = "yscolor"

        Else
            TableName = "hyscolor"

        End If
        If Trim(ysCode) <> "" Then
            If ysColor = "000000" Then
                Qur = ""
                Qur = Qur & vbCrLf & "DELETE FROM  " & TableName
                Qur = Qur & vbCrLf & "WHERE yc_jinchal = '00'"
                Qur = Qur & vbCrLf & "  AND yc_code = '" & SqlText(ysCode) & "'"
                cspModCommon.modCommon.My_EXECUTE(cspModCommon.modCommon.DbConnection, Qur, cspModCommon.modCommon.WSREC.DBDir)
            Else
                Qur = ""
                Qur = Qur & vbCrLf & "REPLACE INTO   " & TableName
                Qur = Qur & vbCrLf & "( yc_jinchal, yc_code, yc_color ) "
                Qur = Qur & vbCrLf & " VALUES ( "
                Qur = Qur & vbCrLf & "'00', '" & SqlText(ysCode) & "',  '" & ysColor & "' ) "
                cspModCommon.modCommon.My_EXECUTE(cspModCommon.modCommon.DbConnection, Qur, cspModCommon.modCommon.WSREC.DBDir)
                myRow.CellStyles.Default.Background.Color1 = ColorPickerDropDown2.SelectedColor
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reloads the 항 list from the kt table each time the combo gets focus. FormLoad is False
    ''' during the rebind, so neither the rebinding nor the restore of the previous selection starts
    ''' a search.
    ''' </summary>
    Private Sub com_Hcode_Enter(sender As Object, e As EventArgs) Handles com_Hcode.Enter
        FormLoad = False
        Dim KtData As New DataTable
        Dim Qur As String
        Dim CodeStr As String = Trim(com_Hcode.SelectedValue)

        com_Hcode.DataSource = Nothing

        Dim DicT As New Dictionary(Of String, String)
        DicT.Add("00", "전체")

        Qur = " SELECT LEFT(kt_code, 2) AS hcode, kt_myung"
        Qur = Qur & " FROM " & KTTABLE
        ' These are two-character string comparisons, so '01' through '15' are the headings kept,
        ' and MID(kt_code, 3, 2) = '00' keeps only heading rows.
        Qur = Qur & " WHERE LEFT(kt_code, 2) >= '01'"
        Qur = Qur & " AND LEFT(kt_code, 2) <= '15'"
        Qur = Qur & " AND MID(kt_code, 3, 2) = '00'"
        Qur = Qur & " ORDER BY kt_code ASC "

        KtData = cspModCommon.modCommon.My_SELECT(cspModCommon.modCommon.DbConnection, Qur, cspModCommon.modCommon.WSREC.DBDir)

        If KtData.Rows.Count > 0 Then
            For Each myRow As DataRow In KtData.Rows
                DicT.Add(Trim(myRow("hcode") & ""), Trim(myRow("kt_myung") & ""))
            Next
        End If

        With com_Hcode
            .DataSource = New BindingSource(DicT, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
        End With
        ' Reselects the value that was current before the rebind. If that key is no longer in the
        ' list, the selection depends on the combo.
        If CodeStr <> "" Then
            com_Hcode.SelectedValue = CodeStr
        End If
        FormLoad = True
    End Sub

    ''' <summary>
    ''' Shows drug information only for rows with a 전산코드 whose 항 is "03" or "04" and whose 수가구분
    ''' (ys_yakgu) is at least "3".
    ''' </summary>
    Private Async Sub btn_jPInformation_Click(sender As Object, e As EventArgs) Handles btn_jPInformation.Click
        Dim myRow As DevComponents.DotNetBar.SuperGrid.GridRow = CType(sgc_YsList.PrimaryGrid.ActiveRow, DevComponents.DotNetBar.SuperGrid.GridRow)
        Dim ysCode As String = myRow.Cells("코드").Value
        Dim ysHcode As String = myRow.Cells("항").Value
        Dim ysMcode As String = myRow.Cells("목").Value
        Dim ysSuga As String = myRow.Cells("수가구분").Value
        Dim ysJeonGPO As String = myRow.Cells("전산코드").Value

        ' This is a string comparison: "3" and "5" pass, but "10" does not, because "1" sorts
        ' before "3".
        If Trim(ysJeonGPO) <> "" And (Trim(ysHcode) = "03" Or Trim(ysHcode) = "04") And Trim(ysSuga) >= "3" Then
            Await MediInfoShow(ysJeonGPO)
        End If
    End Sub

    ''' <summary>
    ''' Picks the information source from settings. If Public_Main.SETUP111 starts with "Y", or
    ''' WSREC.Setup111 is a positive number, it awaits CspSeek.MediInfo with the 요양 number of the
    ''' current JR.Saup. Otherwise, unless Setup64 is "Y", it calls the DUR engine; with Setup64
    ''' "Y", nothing is shown.
    ''' </summary>
    Public Async Function MediInfoShow(ByVal yCode As String) As Task
        Dim YosyangNo As String = ""
        If UCase(Mid(Public_Main.SETUP111, 1, 1)) = "Y" Or Val(cspModCommon.modCommon.WSREC.Setup111) > 0 Then
            YosyangNo = cspModCommon.modCommon.PatientSetupRecords(Public_Main.JR.Saup).Yoyangno
            Await cspModCommon.modCommon.Ref.CspSeek.MediInfo(yCode, cspModCommon.modCommon.BasePath, YosyangNo)
        Else
            If UCase(cspModCommon.modCommon.WSREC.Setup64) <> "Y" Then
                ' The engine is loaded by reflection from cspHiraDUREngine.dll and called
                ' late-bound, so a missing DLL or method surfaces only when this line runs.
                Dim DurEngine As Object = cspModCommon.modCommon.DllReflection("cspHiraDUREngine.dll", "clsHiraDUREngine")
                DurEngine.HIRADURMediInfo(Public_Main.durClient, yCode)
            End If

        End If
    End Function

End Class
